''' <summary>
''' Recursive layout tree: each item has an orientation, size strings, child items and a data panel.
''' </summary>
Public Interface ILayout
    Property Orientation As LayoutOrientation
    Property ItemWidth As String
    Property ItemHeight As String
    Property Items() As IEnumerable(Of ILayout)
    Property DataPanel() As ICommonPanel
End Interface
