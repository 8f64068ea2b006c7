' Mirrors each grid row's DataRow.RowState into an attached CurrentRowState property on its
' RowData, where templates can read it. SubscribeRowsData hooks a panel's rows and records them,
' and a change of a row's Row re-resolves its DataRow. UpdateRowDataState pushes a new state for a
' known DataRow. ClearPanelResources undoes the hooks and the records. Both maps are Shared, so
' entries persist until cleared per panel.
Option Compare Text

Imports System.ComponentModel
Imports System.Windows
Imports BellaLin.Models
Imports ValmeZo
Imports DevExpress.Xpf.Docking.Base
Imports DevExpress.Xpf.Grid

Public NotInheritable Class RowStateHelper

    ''' <summary>
    ''' Rows without a resolved DataRow report Unchanged, the default.
    ''' </summary>
    Public Shared ReadOnly CurrentRowStateProperty As DependencyProperty = DependencyProperty.RegisterAttached("CurrentRowState", GetType(DataRowState), GetType(RowStateHelper), New PropertyMetadata(DataRowState.Unchanged))

    ''' <summary>
    ''' Remembers which RowData each panel hooked, so they can be unhooked and are not hooked twice.
    ''' </summary>
    Private Shared ReadOnly SubscribedRowsDataInPanel As New Dictionary(Of DataPanel, List(Of RowData))
    ''' <summary>
    ''' Maps each hooked RowData to its current DataRow, or Nothing, for the reverse lookup in
    ''' UpdateRowDataState.
    ''' </summary>
    Private Shared ReadOnly RowDataRow As New Dictionary(Of RowData, DataRow)

    Public Shared Function GetCurrentRowState(obj As DependencyObject) As DataRowState
        Return obj.GetValue(CurrentRowStateProperty)
    End Function

    Public Shared Sub SetCurrentRowState(obj As DependencyObject, value As DataRowState)
        obj.SetValue(CurrentRowStateProperty, value)
    End Sub

    ''' <summary>
    ''' A Nothing panel is ignored. Calling again for the same panel hooks only rows not yet
    ''' recorded.
    ''' </summary>
    Public Shared Sub SubscribeRowsData(panel As DataPanel, rows As DetailRowsContainer)
        If panel IsNot Nothing Then
            If Not SubscribedRowsDataInPanel.ContainsKey(panel) Then
                SubscribedRowsDataInPanel.Add(panel, New List(Of RowData))
            End If
            Dim roDatas = SubscribedRowsDataInPanel(panel)
            For Each ro In rows.Items
                If Not roDatas.Contains(ro) Then
                    AddHandler ro.PropertyChanged, AddressOf RowDataPropertyChanged
                    UpdateRowDataRow(ro)
                    roDatas.Add(CType(ro, RowData))
                End If
            Next
        End If
    End Sub

    Private Shared Sub RowDataPropertyChanged(sender As Object, e As PropertyChangedEventArgs)
        ' Option Compare Text makes this name test case-insensitive.
        If e.PropertyName = "Row" Then UpdateRowDataRow(CType(sender, RowData))
    End Sub

    Private Shared Sub UpdateRowDataRow(rd As RowData)
        ' A DataRowView is unwrapped to its Row. Any other item maps to Nothing and leaves the
        ' attached state as it was.
        Dim dr As DataRow
        If TypeOf rd.Row Is DataRow Then dr = CType(rd.Row, DataRow) _
        Else If TypeOf rd.Row Is DataRowView Then dr = CType(rd.Row, DataRowView).Row _
        Else dr = Nothing
        RowDataRow(rd) = dr
        If dr IsNot Nothing Then SetCurrentRowState(rd, dr.RowState)
    End Sub

    Public Shared Sub UpdateRowDataState(row As DataRow)
        ' Linear scan over every mapped row. It updates only the first RowData holding this
        ' DataRow and does nothing if none does.
        Dim rd = RowDataRow.FirstOrDefault(Function(kv) kv.Value Is row).Key
        If rd IsNot Nothing Then SetCurrentRowState(rd, row.RowState)
    End Sub

    Public Shared Sub ClearPanelResources(panel As DataPanel)
        If SubscribedRowsDataInPanel.ContainsKey(panel) Then
            Dim roDatas = SubscribedRowsDataInPanel(panel)
            For Each ro In roDatas
                RemoveHandler ro.PropertyChanged, AddressOf RowDataPropertyChanged
                If RowDataRow.ContainsKey(ro) Then
                    RowDataRow.Remove(ro)
                    ' Reverts the attached state to its default, Unchanged.
                    ro.ClearValue(CurrentRowStateProperty)
                End If
            Next
            roDatas.Clear()
            SubscribedRowsDataInPanel.Remove(panel)
        End If
    End Sub

End Class
