' Keeps drive credentials in a NetworkCredential and exposes them through IDriveCredentials. The
' User and Password getters return TryEncrypt of the stored value, and their setters store
' TryDecrypt of the value given. A value that is written through a setter and then read back
' through the getter therefore passes through both transforms.
Imports Sydadex.Sql
Imports System.Net
<SDL("NETWORK CREDENTIALS")>
Public Class SydadexServerCredentials
    Implements IDriveCredentials

    ''' <summary>
    ''' Excluded from serialization, so the credential values are carried only through User and
    ''' Password.
    ''' </summary>
    <NoSerialize>
    Public ReadOnly Property NetCredentials As New NetworkCredential

    Public Function HasValidNetworkCredentials() As Boolean
        ' A user name that is Nothing, empty or made only of spaces counts as missing, whatever
        ' the password holds.
        Return Not NetCredentials.UserName.IsNullOrEmptyOrSpaces
    End Function

    Public Property User As String Implements IDriveCredentials.User
        Get
            Return NetCredentials.UserName?.TryEncrypt
        End Get
        Set(value As String)
            NetCredentials.UserName = value?.TryDecrypt
        End Set
    End Property

    Public Property Password As String Implements IDriveCredentials.Password
        Get
            Return NetCredentials.Password?.TryEncrypt
        End Get
        Set(value As String)
            NetCredentials.Password = value?.TryDecrypt
        End Set
    End Property
End Class
