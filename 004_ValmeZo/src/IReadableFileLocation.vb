''' <summary>
''' A location whose file name and bytes can be read.
''' </summary>
Public Interface IReadableFileLocation
    Inherits ILocation

    Function ReadAllBytes() As Byte()

    ReadOnly Property FileName() As String
End Interface
