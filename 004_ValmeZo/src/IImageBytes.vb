' Holds an image as raw bytes, stored under the SDL name IMAGE BYTES.
Imports System.Diagnostics.CodeAnalysis
Imports System.Drawing
Imports Sydadex.Sql

<SDL("IMAGE BYTES", SerializationModes.Default Or SerializationModes.Database)>
Public Interface IImageBytes
    Property Data() As Byte()

End Interface
