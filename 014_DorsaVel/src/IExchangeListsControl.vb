' A sortable list control that also exposes an editable source collection alongside its target.
Imports System.Collections.ObjectModel

Public Interface IExchangeListsControl(Of T)
    Inherits ISortableListControl(Of T)

    Property DataSource As ObservableCollection(Of T)

End Interface
