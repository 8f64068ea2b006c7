' Holds one step's log, status image, row count and name.
Imports Sydadex.Framework.Reflection

Namespace Consultas
Public Class InfoPaso
    Property Log As New Log()
    Property ImageStatus As System.Drawing.Image = Nothing
    Property NumFilas As Integer = Integer.MinValue
    Property Nombre As String
End Class
End Namespace
