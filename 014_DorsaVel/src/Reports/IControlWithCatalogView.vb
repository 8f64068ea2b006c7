' A control exposing its catalog TreeView plus an OnLocalizeBussinesItem hook.
Namespace Reports
Public Interface IControlWithCatalogView
    Sub OnLocalizeBussinesItem()
    Function TreeViewCatalog() As System.Windows.Controls.TreeView
End Interface
End Namespace
