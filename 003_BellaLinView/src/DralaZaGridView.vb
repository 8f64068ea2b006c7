Imports System.Windows
Imports System.Windows.Controls
Imports DevExpress.Xpf.Grid

Namespace Global.DorsaVel.Reports

    ''' <summary>
    ''' A grid of a query's result: a templated control whose template holds a GridControl named
    ''' DataGrid. It shows ItemsSource, reports the rows selected in it, and saves and restores the
    ''' grid's layout as text.
    ''' </summary>
    Public Class DralaZaGridView
        Inherits Control
        Implements IControlConSeleccion, IPrintable

        ''' <summary>
        ''' A new ItemsSource is copied into _DataTable, which CurrentRows reads. Setting Nothing
        ''' clears it.
        ''' </summary>
        Public Shared ReadOnly ItemsSourceProperty As DependencyProperty =
            DependencyProperty.Register("ItemsSource", GetType(DataTable), GetType(DralaZaGridView), New FrameworkPropertyMetadata(AddressOf OnItemsSourceChanged))

        Public Property ItemsSource As DataTable
            Get
                Return CType(GetValue(ItemsSourceProperty), DataTable)
            End Get
            Set(value As DataTable)
                SetValue(ItemsSourceProperty, value)
            End Set
        End Property

        ''' <summary>
        ''' Protected and WithEvents, so a derived class can handle the table's events with Handles
        ''' clauses.
        ''' </summary>
        Protected WithEvents _DataTable As DataTable

        Private Shared Sub OnItemsSourceChanged(view As DralaZaGridView, e As DependencyPropertyChangedEventArgs)
            view._DataTable = CType(e.NewValue, DataTable)
        End Sub

        ''' <summary>
        ''' There is no change callback, so nothing in this class reacts when the columns are set.
        ''' </summary>
        Public Shared ReadOnly ColumnsSourceProperty As DependencyProperty =
            DependencyProperty.Register("ColumnsSource", GetType(IEnumerable), GetType(DralaZaGridView))

        Public Property ColumnsSource As IEnumerable
            Get
                Return CType(GetValue(ColumnsSourceProperty), IEnumerable)
            End Get
            Set(value As IEnumerable)
                SetValue(ColumnsSourceProperty, value)
            End Set
        End Property

        ''' <summary>
        ''' False by default, unlike the chart view. It is overridable so derived views can choose
        ''' otherwise.
        ''' </summary>
        Public Overridable ReadOnly Property UpdateOnActivateView As Boolean
            Get
                Return False
            End Get
        End Property

        Private _DataGrid As GridControl
        Public ReadOnly Property DataGrid As GridControl
            Get
                Return _DataGrid
            End Get
        End Property

        ''' <summary>
        ''' The template can be applied more than once. The handler is taken off the old grid first,
        ''' so a discarded grid stops raising SelectionChanged. A template without a GridControl
        ''' named DataGrid leaves DataGrid as Nothing, and the selection and layout members then do
        ''' nothing.
        ''' </summary>
        Public Overrides Sub OnApplyTemplate()
            MyBase.OnApplyTemplate()
            If _DataGrid IsNot Nothing Then RemoveHandler CType(_DataGrid.SelectedItems, Specialized.INotifyCollectionChanged).CollectionChanged, AddressOf OnSelectedItemsChanged
            _DataGrid = TryCast(GetTemplateChild("DataGrid"), GridControl)
            If _DataGrid IsNot Nothing Then AddHandler CType(_DataGrid.SelectedItems, Specialized.INotifyCollectionChanged).CollectionChanged, AddressOf OnSelectedItemsChanged
            ' A change of the grid's filter is told as FilterChanged.
            If _DataGrid IsNot Nothing Then ComponentModel.DependencyPropertyDescriptor.FromProperty(DataControlBase.FilterStringProperty, GetType(GridControl)).AddValueChanged(_DataGrid, Sub() RaiseEvent FilterChanged(Me, New RoutedEventArgs(FilterChangedEvent)))
        End Sub

#Region "Selection"

        ''' <summary>
        ''' Raised on any change to the grid's SelectedItems, without saying what changed.
        ''' </summary>
        Public Event SelectionChanged As EventHandler

        ''' <summary>
        ''' A bubbling routed event, so elements that contain the view can handle it.
        ''' </summary>
        Public Shared ReadOnly FilterChangedEvent As RoutedEvent =
            EventManager.RegisterRoutedEvent("FilterChanged", RoutingStrategy.Bubble, GetType(RoutedEventHandler), GetType(DralaZaGridView))

        Public Custom Event FilterChanged As RoutedEventHandler
            AddHandler(value As RoutedEventHandler)
                [AddHandler](FilterChangedEvent, value)
            End AddHandler
            RemoveHandler(value As RoutedEventHandler)
                [RemoveHandler](FilterChangedEvent, value)
            End RemoveHandler
            RaiseEvent(sender As Object, e As RoutedEventArgs)
                Me.RaiseEvent(e)
            End RaiseEvent
        End Event

        ''' <summary>
        ''' Collection notifications carry no grid arguments, so Nothing is passed on. Overrides of
        ''' OnDataGridSelectionChanged must allow e to be Nothing.
        ''' </summary>
        Private Sub OnSelectedItemsChanged(sender As Object, e As EventArgs)
            OnDataGridSelectionChanged(Nothing)
        End Sub

        ''' <summary>
        ''' An override that skips MyBase stops SelectionChanged from being raised.
        ''' </summary>
        Protected Overridable Sub OnDataGridSelectionChanged(e As GridSelectionChangedEventArgs)
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property FilasSeleccionadas As IEnumerable(Of DataRow) Implements IControlConSeleccion.FilasSeleccionadas
            Get
                ' Before the template is applied there is no grid, so the result is empty.
                If DataGrid Is Nothing Then Return {}
                ' Selected items that are not DataRowView are skipped.
                Return DataGrid.SelectedItems.OfType(Of DataRowView).Select(Function(r) r.Row).ToList
            End Get
        End Property

        ''' <summary>
        ''' The rows the grid shows, those of its table still in it.
        ''' </summary>
        Public ReadOnly Property CurrentRows As IEnumerable(Of DataRow)
            Get
                If _DataTable Is Nothing Then Return {}
                ' This reads the table, not the grid, so the grid's filter and sorting do not
                ' narrow it. Deleted rows are left out, while added and modified rows stay.
                Return _DataTable.Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted).ToList
            End Get
        End Property

        Public Sub ClearSelection() Implements IControlConSeleccion.ClearSelection
            DataGrid?.SelectedItems.Clear()
        End Sub

        Public Sub SetSeleccion(rowViews As IEnumerable(Of DataRowView)) Implements IControlConSeleccion.SetSeleccion
            ' The selection is cleared first, so the given rows replace it rather than adding to
            ' it.
            If DataGrid Is Nothing Then Exit Sub
            DataGrid.SelectedItems.Clear()
            For Each row In rowViews
                DataGrid.SelectedItems.Add(row)
            Next
        End Sub

#End Region

        ''' <summary>The grid's rows, to print or export.</summary>
        Public Function PrintableLink() As DevExpress.Xpf.Printing.LinkBase Implements IPrintable.PrintableLink
            ' Expects the template to be applied already, since DataGrid.View is read directly.
            Return New DevExpress.Xpf.Printing.PrintableControlLink(DataGrid.View)
        End Function

#Region "Layout"

        ''' <summary>
        ''' The grid's layout (columns, widths, sorting) as text, to keep with the panel.
        ''' </summary>
        Public Function CurrentLayout() As String
            ' Without a grid there is no layout, and Nothing is returned.
            If DataGrid Is Nothing Then Return Nothing
            Using stream As New IO.MemoryStream
                DataGrid.SaveLayoutToStream(stream)
                ' The layout is written to memory and read back as UTF-8. RestoreLayout encodes it
                ' the same way, so the text round-trips.
                Return Text.Encoding.UTF8.GetString(stream.ToArray)
            End Using
        End Function

        Public Sub RestoreLayout(layout As String)
            ' A missing or empty layout leaves the grid's current layout as it is.
            If DataGrid Is Nothing OrElse String.IsNullOrEmpty(layout) Then Exit Sub
            Using stream As New IO.MemoryStream(Text.Encoding.UTF8.GetBytes(layout))
                DataGrid.RestoreLayoutFromStream(stream)
            End Using
        End Sub

#End Region

    End Class

End Namespace
