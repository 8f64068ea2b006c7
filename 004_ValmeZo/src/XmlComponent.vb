Imports System.Xml.Linq

''' <summary>
''' A component kept in its own XML file, whose root holds a script element with the view model,
''' a template element with the HTML and a style element with the CSS.
''' </summary>
Public Class XmlComponent
    Public ReadOnly Property File As String
    Public ReadOnly Property ViewModelJS As String
    Public ReadOnly Property TemplateHTML As String
    Public ReadOnly Property StyleCSS As String

    Public Sub New(file As String)
        Me.File = file
        Dim root = XDocument.Load(file).Root
        ViewModelJS = root.Element("script")?.Value
        Dim template = root.Element("template")
        If template IsNot Nothing Then TemplateHTML = String.Join(Environment.NewLine, template.Nodes.Select(Function(n) n.ToString))
        StyleCSS = root.Element("style")?.Value
    End Sub
End Class
