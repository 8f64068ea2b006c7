' A list control that exposes its ordered target as an ObservableCollection, so changes to it
' raise notifications.
Imports System.Collections.ObjectModel

Public Interface ISortableListControl(Of T)
    ReadOnly Property DataTarget As ObservableCollection(Of T)
End Interface
