''' <summary>
''' Holds six string metadata fields for a category, which are either set one by one after the empty
''' constructor or copied together from another ICategory.
''' </summary>
Public Class Category : Implements ICategory

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Copies all six IMetaDato fields into a new, separate category.
    ''' </summary>
    Public Sub New(c As ICategory)

        ' c must not be Nothing, because reading c.Description would throw before any field is
        ' set.
        Me.Description = c.Description
        Me.Title = c.Title
        Me.Name = c.Name
        Me.Url = c.Url
        Me.Image = c.Image
        Me.Code = c.Code

    End Sub

    Public Property Description As String Implements IMetaDato.Description

    Public Property Title As String Implements IMetaDato.Title

    Public Property Name As String Implements IMetaDato.Name

    Public Property Url As String Implements IMetaDato.Url

    Public Property Image As String Implements IMetaDato.Image

    Public Property Code As String Implements IMetaDato.Code

End Class
