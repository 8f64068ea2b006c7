' Builds a Razor-template documentation site for a catalogue. Each catalogue object becomes a
' ClaseBasePage, which recursively gets sub-pages for its children of type Objeto.
Imports RazorEngine.Templating

Namespace Documentation
Public Class DocumentationSite
   Inherits Framework.Reporting.Site

   Private ReadOnly Catalogo As Catalogos.Catalogo

   Public Sub New(cat As Catalogos.Catalogo)
      ' GetCallingAssembly passes the assembly of the code that called this constructor to the
      ' base Site.
      MyBase.New("DocumentationSite", Reflection.Assembly.GetCallingAssembly)
      ' Exposes the catalogue to every template through the ViewBag under the key "Catalogo".
      ViewBag.AddValue("Catalogo", cat)

      Catalogo = cat

   End Sub

   Public Sub CargarTodo()
      Pages.AddRange(Catalogo.Objetos.Hijos.Select(Function(t) newPage(t)))
   End Sub

   Public Sub Cargar(o As Core.ClaseBase)
      Pages.Add(newPage(o))
   End Sub

   ''' <summary>
   ''' Recursion follows the object tree. Children whose Tipo is not Objeto get no page of their
   ''' own.
   ''' </summary>
   Private Shared Function newPage(o As Core.ClaseBase) As ClaseBasePage
      Dim tplUrl = "clase_base/clase_base.cshtml"
      Dim page = New ClaseBasePage(tplUrl, o) With {.Filename = o.DocFileName}
      page.Pages.AddRange(o.Hijos.Where(Function(h) h.Tipo = Core.TiposBase.Objeto).Select(Function(pag) newPage(pag)))
      Return page
   End Function
End Class

Public Class ClaseBasePage
   Inherits Framework.Reporting.Page

   Public Sub New(plantillaUrl As String, model As Object)
      MyBase.New(plantillaUrl, model)
      ' The location is the model's DirectoryUrl with a placeholder file appended. A model that is
      ' not a ClaseBase makes TryCast yield Nothing, and this line then throws.
      LocationUrl = (TryCast(Me.Model, Core.ClaseBase).DirectoryUrl + "dummy.html")
   End Sub
End Class


End Namespace
