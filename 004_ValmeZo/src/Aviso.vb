''' <summary>
''' Prints as the text it was created with, which may be Nothing.
''' </summary>
Public Class Aviso
    Private ReadOnly Texto As String
    Public Sub New(txt As String)
        Texto = txt
    End Sub
    Public Overrides Function ToString() As String
        Return Texto
    End Function
End Class
