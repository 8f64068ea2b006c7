' A control whose selection can be cleared, set from DataRowView items and read back as DataRow
' items.
Namespace Reports
Public Interface IControlConSeleccion
    Sub ClearSelection()
    Sub SetSeleccion(rowViews As IEnumerable(Of DataRowView))
    ReadOnly Property FilasSeleccionadas As IEnumerable(Of DataRow)
End Interface
End Namespace
