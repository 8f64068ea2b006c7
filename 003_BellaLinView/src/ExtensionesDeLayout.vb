Imports System.Runtime.CompilerServices
Imports BellaLin.Models
Imports DevExpress.Xpf.Docking
Imports ValmeZo

''' <summary>
''' A sheet's layout and the dock tree that shows it: groups side by side or one above the other,
''' and a PanelView for each panel.
''' </summary>
Public Module ExtensionesDeLayout

    ''' <summary>
    ''' Fills the manager's root group with the layout, making the view of each panel with
    ''' createView.
    ''' </summary>
    <Extension>
    Public Sub LoadLayout(manager As DockLayoutManager, layout As Layout, createView As Func(Of ICommonPanel, BaseLayoutItem))
        Dim root = manager.LayoutRoot
        root.Items.Clear()
        If layout Is Nothing Then Exit Sub
        root.Orientation = If(layout.Horizontal, Orientation.Horizontal, Orientation.Vertical)
        If layout.Panel IsNot Nothing Then root.Items.Add(createView(layout.Panel))
        For Each item In layout.Items.EmptyIfNull
            root.Items.Add(ToLayoutItem(item, createView))
        Next
    End Sub

    Private Function ToLayoutItem(layout As Layout, createView As Func(Of ICommonPanel, BaseLayoutItem)) As BaseLayoutItem
        Dim item As BaseLayoutItem
        If layout.Panel IsNot Nothing Then
            item = createView(layout.Panel)
        Else
            Dim group As New LayoutGroup With {.Orientation = If(layout.Horizontal, Orientation.Horizontal, Orientation.Vertical)}
            For Each child In layout.Items.EmptyIfNull
                group.Items.Add(ToLayoutItem(child, createView))
            Next
            item = group
        End If
        item.ItemWidth = New GridLength(layout.Size, GridUnitType.Star)
        item.ItemHeight = New GridLength(layout.Size, GridUnitType.Star)
        Return item
    End Function

    ''' <summary>
    ''' Takes the arrangement of the group: its orientation and, for each item, its panel or its
    ''' own group, with its share of the space.
    ''' </summary>
    <Extension>
    Public Sub Load(layout As Layout, group As LayoutGroup)
        layout.Panel = Nothing
        layout.Horizontal = group.Orientation = Orientation.Horizontal
        layout.Items = group.Items.Select(Function(item) FromLayoutItem(item, group.Orientation)).Where(Function(l) l IsNot Nothing).ToList
    End Sub

    Private Function FromLayoutItem(item As BaseLayoutItem, orientation As Orientation) As Layout
        Dim size = If(orientation = Orientation.Horizontal, item.ItemWidth, item.ItemHeight).Value
        If TypeOf item Is PanelView Then Return New Layout With {.Panel = DirectCast(item, PanelView).Panel, .Size = size}
        If TypeOf item Is LayoutGroup Then
            Dim layout As New Layout With {.Size = size}
            layout.Load(DirectCast(item, LayoutGroup))
            Return layout
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The items of the group that hold no others, at any depth.
    ''' </summary>
    <Extension>
    Public Iterator Function Terminals(group As LayoutGroup) As IEnumerable(Of BaseLayoutItem)
        For Each item In group.Items
            If TypeOf item Is LayoutGroup Then
                For Each terminal In DirectCast(item, LayoutGroup).Terminals
                    Yield terminal
                Next
            Else
                Yield item
            End If
        Next
    End Function

End Module
