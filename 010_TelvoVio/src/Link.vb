''' <summary>Enlace a otra página web</summary>
Public Class Link
    Implements ILink
    Public Property Description As String Implements ILink.Description
    Public Property Name As String Implements ILink.Name
    Public Property Url As String Implements ILink.Url

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Copies Description, Name and Url from any ILink, so l must not be Nothing.
    ''' </summary>
    Public Sub New(l As ILink)
        Me.Description = l.Description
        Me.Name = l.Name
        Me.Url = l.Url
    End Sub
End Class
