' Keeps QueryColumnViewModel objects linked to an observable collection of QueryColumn models
' through the base class. On every column change, each view model is told its internal alias may
' have changed. Each newly seen column also gets a handler for CalculatedColumnIsMeasureChanged,
' which is re-raised as ColumnTypeChanged.
Imports System.Collections.ObjectModel

Imports ValmeZo

Namespace Reports
Public Class QueryColumnViewModelCollection
    Inherits LinkedModelToViewModelObservableCollection(Of QueryColumn, QueryColumnViewModel)

    Protected Sub New(
        columnas As ObservableCollection(Of QueryColumn),
        viewModelConstructor As Func(Of QueryColumn, QueryColumnViewModel)
    )
        MyBase.New(columnas, viewModelConstructor)
    End Sub

    ''' <summary>
    ''' Stops re-entry: if a view model's reaction calls back into this method, the call returns at
    ''' once.
    ''' </summary>
    Private _IsNotifyingInternalAlias As Boolean

    Friend Sub NotifyColumnViewModelsAliasInternoMightHaveChanged()
        If _IsNotifyingInternalAlias Then
            Exit Sub
        End If
        _IsNotifyingInternalAlias = True
        For Each vm In Me
            vm.NotifyAliasInternoMightHaveChanged()
        Next
        _IsNotifyingInternalAlias = False
    End Sub

    Protected Overrides Sub ActualizarViewModelsColumnas(
        sender As Object,
        e As Specialized.NotifyCollectionChangedEventArgs)
        MyBase.ActualizarViewModelsColumnas(sender, e)
        NotifyColumnViewModelsAliasInternoMightHaveChanged()
        ' Each column's change of type (measure or dimension) is followed once.
        If ColumnasSeguidas Is Nothing Then ColumnasSeguidas = New HashSet(Of QueryColumn)
        For Each col In Models
            ' HashSet.Add returns False for a column already seen, so no column gets a second
            ' handler.
            If ColumnasSeguidas.Add(col) Then AddHandler col.CalculatedColumnIsMeasureChanged, AddressOf OnColumnTypeChanged
        Next
    End Sub

    ''' <summary>Set on first use: the base constructor already lists the columns.</summary>
    Private ColumnasSeguidas As HashSet(Of QueryColumn)

    Private Sub OnColumnTypeChanged(col As QueryColumn, e As EventArgs)
        Dim vm = GetViewModel(col)
        ' A change is not passed on if the column has no view model or its view model is being
        ' updated.
        If vm IsNot Nothing AndAlso Not vm.IsBeingUpdated Then
            RaiseColumnTypeChanged(col)
        End If
    End Sub

    Public Event ColumnTypeChanged(col As QueryColumn, e As EventArgs)

    Friend Sub RaiseColumnTypeChanged(col As QueryColumn)
        RaiseEvent ColumnTypeChanged(col, EventArgs.Empty)
    End Sub

End Class
End Namespace
