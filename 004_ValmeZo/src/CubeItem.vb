''' <summary>
''' An item of a cube: a table or folder with the items below it.
''' </summary>
Public Class CubeItem
    Implements ICubeItem

    Public Property Guid As String Implements ICubeItem.Guid
    Public Property Name As String Implements ICubeItem.Name
    Public Property AutomaticName As Boolean Implements ICubeItem.AutomaticName
    Public Property Expression As IExpression Implements ICubeItem.Expression
    Public Property Subitems As List(Of ICubeItem) Implements ICubeItem.Subitems

    ''' <summary>
    ''' This item and every item below it, depth first.
    ''' </summary>
    Public Function AllItems() As IEnumerable(Of CubeItem)
        Dim result As New List(Of CubeItem) From {Me}
        For Each item In Subitems.EmptyIfNull.Cast(Of CubeItem)
            result.AddRange(item.AllItems)
        Next
        Return result
    End Function
End Class
