' Wraps a web address as a read-only file location. Reading, existence and the file name all go
' through the Uri. Delete throws, and ParentDirectory gives Nothing. For serialization the object
' is replaced by its bare Uri.
Option Explicit On
Option Strict On
Imports Sydadex.Sql
<SDL("URI LOCATION")>
Public Class UriLocation
        Implements IReadableFileLocation
        Implements ICustomSerialize

        Public Property Uri() As Uri

        Public ReadOnly Property FileName() As String Implements IReadableFileLocation.FileName
            Get
                ' The ?. operator returns Nothing instead of throwing when Uri is unset.
                Return Me.Uri?.GetFilename
            End Get
        End Property

        Public ReadOnly Property Localizator() As String Implements IReadableFileLocation.Localizator
            Get
                ' Unlike FileName, this has no null check and throws when Uri is unset.
                Return Me.Uri.AbsoluteUri
            End Get
        End Property

        Sub New()
        End Sub

        Sub New(ByVal uri As Uri)
            Me.Uri = uri
        End Sub

        ''' <summary>
        ''' Checks existence by reading the whole content. Any exception, whether from the network,
        ''' a bad address or an unset Uri, yields False, so a call can cost a full download.
        ''' </summary>
        Public Function Exists() As Boolean Implements IReadableFileLocation.Exists
            Try
                Me.ReadAllText()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function ParentDirectory() As IDirectoryLocation Implements IReadableFileLocation.ParentDirectory
            ' A web address has no directory to return, so this always gives Nothing.
            Return Nothing
        End Function

        ' A web address is only read, so it cannot be deleted.
        Public Sub Delete() Implements IReadableFileLocation.Delete
            Throw New NotSupportedException(Localizator)
        End Sub

        Public Function ReadAllBytes() As Byte() Implements IReadableFileLocation.ReadAllBytes
            ' Every byte read goes through the DownloadBytes extension on the stored Uri.
            Return Me.Uri.DownloadBytes(0)
        End Function

        Public Function SerializeAs() As Object Implements ICustomSerialize.SerializeAs
            ' Serializers store only the Uri, and the derived FileName and Localizator are not
            ' written.
            Return Me.Uri
        End Function
    End Class
