' Holds the user/password pair that request objects embed, prefilled by the constructor.
Namespace Tuent
<Serializable()>
Class Authentication
    Public Sub New()
        user = "soporte@empresa.example"
        password = "PASSWORD_PLACEHOLDER"
    End Sub
    Property user As String
    Property password As String
End Class
End Namespace
