' Reads drag data stored under the DragDropHelper.MultiDrag type key, as a presence check, as the
' raw enumerable, or filtered to one element type.
Imports System.Runtime.CompilerServices
Public Module ExtensionesDeDragEventArgs

    <Extension>
    Public Function IsMultiDrag(e As System.Windows.DragEventArgs) As Boolean
        Return e.Data.GetData(GetType(DragDropHelper.MultiDrag)) IsNot Nothing
    End Function

    <Extension>
    Public Function MultiDragValues(e As System.Windows.DragEventArgs) As System.Collections.IEnumerable
        Return e.Data.GetData(GetType(DragDropHelper.MultiDrag))
    End Function

    <Extension>
    Public Iterator Function MultiDragValues(Of T)(e As System.Windows.DragEventArgs) As IEnumerable(Of T)
        ' Items of other types are skipped, so a mixed drag yields only the T values.
        For Each it In e.MultiDragValues.Cast(Of Object).Where(Function(x) TypeOf x Is T)
            Yield CType(it, T)
        Next
    End Function

End Module
