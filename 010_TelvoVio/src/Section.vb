Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' Representa una Sección del sitio web.
''' </summary>
Public Class Section
    Implements ISection

    ''' <summary>
    ''' Nombre único de la sección
    ''' </summary>
    Public Property Name As String Implements ICommonPageProperties.Name
    Public Property Title As String Implements ICommonPageProperties.Title
    Public Property Description As String Implements ICommonPageProperties.Description
    Public Property Url As String Implements ICommonPageProperties.Url
    Public Property Image As String Implements ICommonPageProperties.Image

    ''' <summary>
    ''' Nombre corto o Codigo de la sección (ejemplo: SEC-10)
    ''' </summary>
    Public Property Code As String Implements ICommonPageProperties.Code

    ''' <summary>
    ''' Categorías relacionadas con esta sección
    ''' </summary>
    Public Property Categories As IEnumerable(Of ICategory) = New ICategory(-1) {} Implements ISection.Categories
    Public Property DefaultLayout As String Implements ISection.DefaultLayout
    Public Property CategoryLayout As String Implements ISection.CategoryLayout

    Public Property Directory As DirectoryInfo

    Sub New()

    End Sub


    ''' <summary>
    ''' dir must not be Nothing. Settings stored in sydadex.section inside it are loaded into this
    ''' instance.
    ''' </summary>
    Sub New(dir As DirectoryInfo)
        Me.Directory = dir
        Me.Directory.GetDirectories("*", SearchOption.AllDirectories)
        ' opcional
        Me.SectionFile.SydadexDeserializeInto(Me)

    End Sub

    Private Function SectionFile() As FileInfo
        Return Me.Directory.Combine("sydadex.section")
    End Function


    ''' <summary>
    ''' Duplicates are not checked, so adding the same category twice keeps both.
    ''' </summary>
    Public Sub AddCategory(cat As ICategory)
        If Me.Categories Is Nothing Then
            Me.Categories = New ICategory(-1) {}
        End If

        ' Concat is lazy; each call wraps the previous sequence in another enumerator.
        Me.Categories = Me.Categories.Concat(New ICategory() {cat})
    End Sub

    Public Sub RemoveCategory(cat As ICategory)

        ' Except returns distinct elements, so it also drops other duplicates: removing c from
        ' [a,b,b,c] leaves [a,b].
        If Me.Categories IsNot Nothing AndAlso Me.Categories.Contains(cat) Then
            Me.Categories = Me.Categories.Except(New ICategory() {cat})
        End If

    End Sub

    Public Sub Save()
        ' The folder is created first so the section file has somewhere to be written.
        Me.Directory.CreateIfNotExists
        Me.SectionFile.WriteText(Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(Me))

    End Sub

    Public Sub Delete()
        Me.SectionFile.DeleteIfExists()
        ' The folder is removed only if nothing else remains after the section file is deleted.
        If Me.Directory.IsEmpty Then
            Me.Directory.DeleteIfExists
        End If
    End Sub
End Class
