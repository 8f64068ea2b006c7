' Contract for a property editor: display text, DevExpress bar items as actions, an editor dialog
' chosen by type, a double-click hook and value retrieval.
Imports ValmeZo
Imports DevExpress.Xpf.Bars

Namespace Controls
Public Interface IPropertyEditor
    ReadOnly Property Text As String
    ReadOnly Property Actions As IEnumerable(Of BarItem)

    Function ShowEditor(t As Type) As Object
    Sub OnDoubleClick()
    Function GetValue() As Object
End Interface
End Namespace
