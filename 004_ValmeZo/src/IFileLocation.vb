''' <summary>
''' Writable file location that adds byte writing and read-only state. Text writing lives in a
''' separate interface.
''' </summary>
Public Interface IFileLocation
    Inherits IReadableFileLocation
    Sub WriteBytes(bytes As Byte())
    Sub UpdateReadOnlyState()
    ReadOnly Property IsReadOnly As Boolean
End Interface

Public Interface IFileLocationFileWritable

    Sub WriteText(content As String)

End Interface
