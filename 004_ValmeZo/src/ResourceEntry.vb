''' <summary>
''' Maps one embedded resource name to the relative path where it is written.
''' </summary>
<Sydadex.Sql.SDL("RESOURCE ENTRY")> Public Class ResourceEntry
    Public Property ResourceName As String
    Public Property Path As String
End Class
