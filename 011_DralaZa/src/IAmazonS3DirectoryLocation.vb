Imports ValmeZo

''' <summary>
''' Adds no members, so only its type sets such locations apart.
''' </summary>
Public Interface IAmazonS3DirectoryLocation
    Inherits IDirectoryLocation
End Interface
