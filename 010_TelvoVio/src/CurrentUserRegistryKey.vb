Imports Microsoft.Win32

<Registry(RegistryHive.CurrentUser, "SOFTWARE\Sydadex")>
Public Class CurrentUserRegistryKey
    Inherits RegisterKey(Of CurrentUserRegistryKey)

#Region "Properties"
    Public Shared ReadOnly Property Version As String
        Get
            ' GetValue receives "Version" as its name through CallerMemberName and, since the
            ' property is a String, returns the stored text unchanged.
            Return GetValue()
        End Get
    End Property
#End Region

End Class
