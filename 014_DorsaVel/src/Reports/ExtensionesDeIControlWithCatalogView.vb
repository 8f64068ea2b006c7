' Asks a control with a catalog tree to localize first, then selects the NodoSydadexBase node
' whose object Guid matches the item's Guid; without a tree nothing happens.
Imports ValmeZo

Namespace Reports
    Public Module ExtensionesDeIControlWithCatalogView
#Region "ISydadexControlWithCatalogView"
        <System.Runtime.CompilerServices.Extension>
        Public Sub FindBusinessItem(control As IControlWithCatalogView, item As ICommonBusinessItem)
            Dim tv = control.TreeViewCatalog
            If tv Is Nothing Then Exit Sub
            control.OnLocalizeBussinesItem()
            tv.SelectNode(Of NodoSydadexBase)(Function(n) n.Objeto.Guid = item.Guid)
        End Sub
#End Region
    End Module
End Namespace
