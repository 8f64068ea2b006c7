''' <summary>
''' Holds fixed text labels used as category names. Developer is not a separate label: it reuses the
''' Programacion value, so the two constants are equal.
''' </summary>
Public Class Categories

    Public Const Programacion = "Programación"
    Public Const Amazon = "Amazon Web Services"
    Public Const Github = "GitHub"
    Public Const SqlServer = "Sql Server"
    Public Const Bulk = "Bulk"
    Public Const System = "Sistema"
    Public Const Mail = "Correo electrónico"
    Public Const Web = "Web"
    Public Const WebServices = "Web services"
    Public Const Developer = Programacion
    Public Const Job = "Ejecución"

    Public Const Obsoleto = "Obsoleto"

End Class
