''' <summary>
''' Holds an author's descriptive metadata as six string properties. The copy constructor copies all
''' six from another IAuthor. The name-only constructor uses one string for Name, Title and
''' Description, and leaves Url, Image and Code as Nothing.
''' </summary>
Public Class Author : Implements IAuthor

    Public Sub New()

    End Sub

    Public Sub New(a As IAuthor)
        MyBase.New
        Me.Description = a.Description
        Me.Title = a.Title
        Me.Name = a.Name
        Me.Url = a.Url
        Me.Image = a.Image
        Me.Code = a.Code
    End Sub

    Public Sub New(name As String)
        Me.New()
        Me.Name = name
        Me.Title = name
        Me.Description = name
    End Sub

    Public Property Description As String Implements IMetaDato.Description

    Public Property Title As String Implements IMetaDato.Title

    Public Property Name As String Implements IMetaDato.Name

    Public Property Url As String Implements IMetaDato.Url

    Public Property Image As String Implements IMetaDato.Image

    Public Property Code As String Implements IMetaDato.Code

End Class
