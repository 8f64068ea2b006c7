' A drive identified only by a Uri, whose text serves as its UniqueName. Credentials are settable,
' and DefaultCredentials always returns Nothing.
Imports Sydadex.Sql
<SDL("URI DRIVE")>
Partial Public Class UriDrive
    Implements IDrive

    Public Property Uri As Uri
    Public ReadOnly Property UniqueName As String Implements IDrive.UniqueName
        Get
            ' Uri must be set before UniqueName is read.
            Return Uri.ToString
        End Get
    End Property
    Public Property Credentials As IDriveCredentials Implements IDrive.Credentials
    Public Property UseDefaultCredentials As Boolean Implements IDrive.UseDefaultCredentials
    Public ReadOnly Property DefaultCredentials As IDriveCredentials Implements IDrive.DefaultCredentials
        Get
            Return Nothing
        End Get
    End Property
End Class
