Imports System.Xml.Linq

''' <summary>
''' A component kept in its own XML file, whose root holds a script element with the view model,
''' a template element with the markup and a style element with the CSS.
''' </summary>
Public Class XmlComponent
    Public ReadOnly Property File As String
    Public ReadOnly Property ViewModelJS As String
    Public ReadOnly Property TemplateHTML As XElement
    Public ReadOnly Property StyleCSS As String

    Public Sub New(file As String)
        Me.File = file
        Dim root = XDocument.Load(file).Root
        ViewModelJS = root.Element("script")?.Value
        TemplateHTML = root.Element("template")
        StyleCSS = root.Element("style")?.Value
    End Sub
End Class
