Imports ValmeZo
''' <summary>
''' Serves a string's bytes from memory through IFileLocation; ReadAllBytes is the only member that
''' returns data.
''' </summary>
Public Class MemoryLocation
    Implements IFileLocation

    Private ReadOnly Content As Byte()

    Public Sub New(content As String)
        ' Bytes are computed once here, so later reads never re-encode.
        Me.Content = content.GetBytes
    End Sub

    Public ReadOnly Property FileName As String Implements IFileLocation.FileName
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    Public ReadOnly Property Localizator As String Implements IFileLocation.Localizator
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    Public ReadOnly Property Drive As IDrive
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    Public ReadOnly Property IsReadOnly As Boolean Implements IFileLocation.IsReadOnly
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    Public Sub WriteBytes(bytes() As Byte) Implements IFileLocation.WriteBytes
        Throw New NotImplementedException()
    End Sub

    Public Sub Delete() Implements IFileLocation.Delete
        Throw New NotImplementedException()
    End Sub

    Public Sub UpdateReadOnlyState() Implements IFileLocation.UpdateReadOnlyState
        Throw New NotImplementedException()
    End Sub

    Public Function ReadAllBytes() As Byte() Implements IFileLocation.ReadAllBytes
        ' Returns the stored array itself, so a caller that modifies it changes what every later
        ' read returns.
        Return Me.Content
    End Function

    Public Function Exists() As Boolean Implements IFileLocation.Exists
        Throw New NotImplementedException()
    End Function

    Public Function ParentDirectory() As IDirectoryLocation Implements IFileLocation.ParentDirectory
        Throw New NotImplementedException()
    End Function
End Class
