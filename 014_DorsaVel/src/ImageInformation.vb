''' <summary>An image with the text that explains it (shown as its tooltip).</summary>
Public Class ImageInformation
    Public ReadOnly Property Image As ImageSource
    Public ReadOnly Property Information As String

    Public Sub New(image As ImageSource, information As String)
        Me.Image = image
        Me.Information = information
    End Sub
End Class
