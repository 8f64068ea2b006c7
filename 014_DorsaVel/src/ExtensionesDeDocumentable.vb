Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports ValmeZo.Language
Imports DorsaVel.Reports

''' <summary>Commands that show and edit the documentation of a documentable item.</summary>
Public Module ExtensionesDeDocumentable

    ''' <summary>Shows the item's documentation; enabled only when it has some.</summary>
    <Extension>
    Public Function CreateOpenDocumentationCommand(item As IDocumentable) As Comando
        Return New Comando(Literals.Documentation,
                           Sub() Paneles.PanelTexto.Show(Literals.Documentation, item.ReadDocumentation()),
                           Function() item IsNot Nothing AndAlso item.IsDocumented())
    End Function

    ''' <summary>Asks for the new documentation text and writes it; the open command is refreshed.</summary>
    <Extension>
    Public Function CreateEditDocumentationCommand(item As IDocumentable, openCommand As Comando) As Comando
        Return New Comando(Literals.EditDocumentation,
                           Sub()
                               Dim texto = Paneles.PanelCampoTexto.PreguntarTexto(Literals.Documentation, Literals.EditDocumentation, If(item.IsDocumented(), item.ReadDocumentation(), ""))
                               If texto IsNot Nothing Then
                                   item.WriteDocumentation(texto)
                                   openCommand?.RaiseCanExecuteChanged()
                               End If
                           End Sub,
                           Function() item IsNot Nothing)
    End Function

    ''' <summary>Selects the business item in the catalog tree of the view's window or panel.</summary>
    Public Sub LocalizeBusinessItemOnCatalog(item As ICommonBusinessItem, view As DependencyObject)
        If item Is Nothing OrElse view Is Nothing Then Exit Sub
        Dim control = TryCast(view, Reports.IControlWithCatalogView)
        Dim parent = view
        While control Is Nothing AndAlso parent IsNot Nothing
            parent = If(TypeOf parent Is Visual, VisualTreeHelper.GetParent(parent), LogicalTreeHelper.GetParent(parent))
            control = TryCast(parent, Reports.IControlWithCatalogView)
        End While
        If control IsNot Nothing Then control.FindBusinessItem(item)
    End Sub

    <Extension>
    Public Sub LocalizeBusinessItemOnCatalog(pred As ValmeZo.Predicate, view As DependencyObject)
        LocalizeBusinessItemOnCatalog(pred.BusinessItem, view)
    End Sub

End Module
