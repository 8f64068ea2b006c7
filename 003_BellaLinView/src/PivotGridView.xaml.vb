' Hosts a DevExpress pivot grid whose fields are generated from a list of query columns and filled
' from a DataTable or DataView supplied through ItemsSource. Actualizar rebuilds the fields only
' when the bound table object changes. Before clearing the old fields it saves the grid layout to
' a stream, and afterwards it restores that layout so earlier arrangements are reapplied.
' SaveLayout and RestoreLayout keep the layout on a DataPanel as text. Sorting goes through the
' query column attached to each field. Setting either public totals-location property updates a
' read-only field-level counterpart through a change callback.
Imports System.IO
Imports System.Windows
Imports BellaLin.Models
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Reports
Imports DevExpress.Xpf.Core.Serialization
Imports DevExpress.Xpf.PivotGrid
Imports DevExpress.Xpf.Printing

Partial Public Class PivotGridView
    Implements IPrintable
    Implements IPanelContentView
    Public ReadOnly Property UpdateOnActivateView As Boolean = True Implements IPanelContentView.UpdateOnActivateView
    Public Property ItemsSource As Object
        Get
            Return GetValue(ItemsSourceProperty)
        End Get
        Set(ByVal value As Object)
            SetValue(ItemsSourceProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Typed as Object, but DataTable() accepts only a DataTable or a DataView; any other value
    ''' makes Actualizar skip building fields.
    ''' </summary>
    Public Shared ReadOnly ItemsSourceProperty As DependencyProperty = _
       DependencyProperty.Register("ItemsSource", GetType(Object), _
        GetType(PivotGridView))

    ''' <summary>
    ''' Each item is converted to SydadexQueryColumn by the For Each in Actualizar, so an item of
    ''' any other type raises an InvalidCastException there.
    ''' </summary>
    Public Property ColumnsSource As IEnumerable
        Get
            Return GetValue(ColumnsSourceProperty)
        End Get
        Set(ByVal value As IEnumerable)
            SetValue(ColumnsSourceProperty, value)
        End Set
    End Property

    Public Shared ReadOnly ColumnsSourceProperty As DependencyProperty = _
       DependencyProperty.Register("ColumnsSource", GetType(IEnumerable), _
        GetType(PivotGridView))

    ''' <summary>
    ''' The key is private, so only the RowTotalsLocation change callback can write this value;
    ''' outside code can read it or bind to it.
    ''' </summary>
    Private Shared ReadOnly FieldRowTotalsLocationPropertyKey As DependencyPropertyKey = _
     DependencyProperty.RegisterReadOnly("FieldRowTotalsLocation", GetType(FieldRowTotalsLocation), _
     GetType(PivotGridView), New FrameworkPropertyMetadata())
    Public Shared ReadOnly FieldRowTotalsLocationProperty As DependencyProperty = FieldRowTotalsLocationPropertyKey.DependencyProperty

    Public Property FieldRowTotalsLocation As FieldRowTotalsLocation
        Get
            ' The boxed enum goes through CInt and is implicitly converted back to the enum type;
            ' until RowTotalsLocation first changes, this holds the enum's zero value.
            Return CInt(GetValue(FieldRowTotalsLocationProperty))
        End Get
        Private Set(ByVal value As FieldRowTotalsLocation)
            SetValue(FieldRowTotalsLocationPropertyKey, value)
        End Set
    End Property

    Public Shared ReadOnly RowTotalsLocationProperty As DependencyProperty = _
       DependencyProperty.Register("RowTotalsLocation", GetType(PivotTableRowTotalsLocation), _
        GetType(PivotGridView), New FrameworkPropertyMetadata(AddressOf OnRowTotalsLocationPropertyChanged))

    Public Property RowTotalsLocation As PivotTableRowTotalsLocation
        Get
            Return GetValue(RowTotalsLocationProperty)
        End Get
        Set(ByVal value As PivotTableRowTotalsLocation)
            SetValue(RowTotalsLocationProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' WPF calls this only when RowTotalsLocation actually changes, so the field-level value stays
    ''' in step with it after the first assignment.
    ''' </summary>
    Private Shared Sub OnRowTotalsLocationPropertyChanged(ByVal pgv As PivotGridView, ByVal e As DependencyPropertyChangedEventArgs)
        pgv.FieldRowTotalsLocation = pgv.RowTotalsLocation.ToFieldRowTotalsLocation
    End Sub

    Private Shared ReadOnly FieldColumnTotalsLocationPropertyKey As DependencyPropertyKey = _
     DependencyProperty.RegisterReadOnly("FieldColumnTotalsLocation", GetType(FieldColumnTotalsLocation), _
     GetType(PivotGridView), New FrameworkPropertyMetadata())
    Public Shared ReadOnly FieldColumnTotalsLocationProperty As DependencyProperty = FieldColumnTotalsLocationPropertyKey.DependencyProperty

    Public Property FieldColumnTotalsLocation As FieldColumnTotalsLocation
        Get
            Return CInt(GetValue(FieldColumnTotalsLocationProperty))
        End Get
        Private Set(ByVal value As FieldColumnTotalsLocation)
            SetValue(FieldColumnTotalsLocationPropertyKey, value)
        End Set
    End Property

    Public Shared ReadOnly ColumnTotalsLocationProperty As DependencyProperty = _
    DependencyProperty.Register("ColumnTotalsLocation", GetType(PivotTableColumnTotalsLocation), _
     GetType(PivotGridView), New FrameworkPropertyMetadata(AddressOf OnColumnTotalsLocationPropertyChanged))

    Public Property ColumnTotalsLocation As PivotTableColumnTotalsLocation
        Get
            Return GetValue(ColumnTotalsLocationProperty)
        End Get
        Set(ByVal value As PivotTableColumnTotalsLocation)
            SetValue(ColumnTotalsLocationProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as the row callback: the public column setting is translated by
    ''' ToFieldColumnTotalsLocation into the read-only field-level property.
    ''' </summary>
    Private Shared Sub OnColumnTotalsLocationPropertyChanged(ByVal pgv As PivotGridView, ByVal e As DependencyPropertyChangedEventArgs)
        pgv.FieldColumnTotalsLocation = pgv.ColumnTotalsLocation.ToFieldColumnTotalsLocation
    End Sub

    ''' <summary>
    ''' Registered without metadata, so this and the other Show flags default to False until they
    ''' are set.
    ''' </summary>
    Public Shared ReadOnly ShowColumnGrandTotalsProperty As DependencyProperty = _
       DependencyProperty.Register("ShowColumnGrandTotals", GetType(Boolean), _
        GetType(PivotGridView))

    Public Property ShowColumnGrandTotals As Boolean
        Get
            Return GetValue(ShowColumnGrandTotalsProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(ShowColumnGrandTotalsProperty, value)
        End Set
    End Property

    Public Shared ReadOnly ShowColumnTotalsProperty As DependencyProperty = _
     DependencyProperty.Register("ShowColumnTotals", GetType(Boolean), _
      GetType(PivotGridView))

    Public Property ShowColumnTotals As Boolean
        Get
            Return GetValue(ShowColumnTotalsProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(ShowColumnTotalsProperty, value)
        End Set
    End Property

    Public Shared ReadOnly ShowRowGrandTotalsProperty As DependencyProperty = _
       DependencyProperty.Register("ShowRowGrandTotals", GetType(Boolean), _
        GetType(PivotGridView))

    Public Property ShowRowGrandTotals As Boolean
        Get
            Return GetValue(ShowRowGrandTotalsProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(ShowRowGrandTotalsProperty, value)
        End Set
    End Property

    Public Shared ReadOnly ShowRowTotalsProperty As DependencyProperty = _
DependencyProperty.Register("ShowRowTotals", GetType(Boolean), _
GetType(PivotGridView))

    Public Property ShowRowTotals As Boolean
        Get
            Return GetValue(ShowRowTotalsProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(ShowRowTotalsProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The whole current grid layout is written to a memory stream, passed through the Zip
    ''' extension, and stored on the panel for RestoreLayout to read back.
    ''' </summary>
    Public Sub SaveLayout(ByVal panel As DataPanel)
        Dim ms As New MemoryStream
        Me.PivotGrid.SaveLayoutToStream(ms)
        panel.TablaDinamicaFormato = ms.Zip
    End Sub

    Public Sub RestoreLayout(ByVal panel As DataPanel)
        ' A null or empty stored value leaves the grid's current layout unchanged.
        If Not String.IsNullOrEmpty(panel.TablaDinamicaFormato) Then
            Dim s As Stream = panel.TablaDinamicaFormato.UnZipToStream
            ' The grid reads the layout from the stream's current position, so the stream is
            ' rewound first.
            s.Position = 0
            Me.PivotGrid.RestoreLayoutFromStream(s)
        End If
    End Sub

    ''' <summary>
    ''' Neither branch changes the menu, so the grid shows its default popup for every menu type.
    ''' </summary>
    Private Sub PivotGrid_PopupMenuShowing(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs) Handles PivotGrid.PopupMenuShowing
        Select Case e.MenuType
            Case PivotGridMenuType.HeaderArea
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Fields built in Actualizar use SortMode Custom and carry their query column as DataContext;
    ''' a field without one keeps the grid's own comparison.
    ''' </summary>
    Private Sub PivotGrid_CustomFieldSort(ByVal sender As Object, ByVal e As DevExpress.Xpf.PivotGrid.PivotCustomFieldSortEventArgs) Handles PivotGrid.CustomFieldSort
        Dim sydadexPivotColumn As SydadexQueryColumn = TryCast(e.Field.DataContext, SydadexQueryColumn)
        If sydadexPivotColumn IsNot Nothing Then
            CompararValores(sydadexPivotColumn, e)
        End If
    End Sub

    Private Shared Sub CompararValores(ByVal columna As SydadexQueryColumn, ByVal e As DevExpress.Xpf.PivotGrid.PivotCustomFieldSortEventArgs)
        ' When Handled stays False, the grid falls back to its default ordering for this pair of
        ' values.
        If columna.TieneOrdenacionPersonalizada Then
            e.Result = columna.CompararValoresDeOrdenacionPersonalizada(e.Value1, e.Value2)
            e.Handled = True
        End If
    End Sub

    Public Function PrintableLink() As LinkBase Implements IPrintable.PrintableLink
        ' Column widths are fitted to the content before the link captures the grid, so the
        ' printed columns match the fitted widths.
        Me.PivotGrid.BestFit(True)
        Return New PrintableControlLink(Me.PivotGrid)
    End Function

    ''' <summary>
    ''' A DataView is reduced to its underlying Table, which is the object that Actualizar compares
    ''' and reads columns from.
    ''' </summary>
    Private Function DataTable() As DataTable
        If TypeOf Me.ItemsSource Is DataTable Then Return DirectCast(Me.ItemsSource, DataTable)
        If TypeOf Me.ItemsSource Is DataView Then Return DirectCast(Me.ItemsSource, DataView).Table
        Return Nothing
    End Function

    ''' <summary>
    ''' Holds a reference to the table the current fields were built for; comparison is by identity,
    ''' not by contents.
    ''' </summary>
    Private LoadedDataTable As DataTable
    Public Sub Actualizar() Implements IPanelContentView.Actualizar
        ' The same table object with changed rows does not trigger a rebuild. LoadedDataTable is
        ' updated even when ColumnsSource is Nothing, so a ColumnsSource set later has no effect
        ' until a different table arrives.
        If LoadedDataTable IsNot Me.DataTable Then
            LoadedDataTable = Me.DataTable
            If Me.ColumnsSource IsNot Nothing AndAlso LoadedDataTable IsNot Nothing Then
                ' The layout is saved before Fields.Clear so the arrangement of the old fields can
                ' be reapplied to the regenerated ones.
                Dim ms As New MemoryStream
                PivotGrid.SaveLayoutToStream(ms)
                ' This flag is True once a non-indicator column has taken the single row-area
                ' slot. For example, columns Region, Year, Sales (indicator), Month become Row,
                ' Column, Data, Column.
                Dim filterfieldUsed As Boolean = False
                PivotGrid.Fields.Clear()
                For Each _
                    columnaDeQuery As SydadexQueryColumn _
                    In Me.ColumnsSource
                    Dim fa As FieldArea
                    If columnaDeQuery.EsIndicador Then
                        fa = FieldArea.DataArea
                    Else
                        If Not filterfieldUsed Then
                            fa = FieldArea.RowArea
                            filterfieldUsed = True
                        Else
                            fa = FieldArea.ColumnArea
                        End If
                    End If
                    ' The match uses ordinal, case-sensitive Equals on ColumnName against
                    ' AliasInterno; a missing column yields Nothing.
                    Dim columnaTabla As DataColumn = (From c As Object In Me.DataTable.Columns
                                                    Select CType(c, DataColumn)).Where _
                        (Function(c) c.ColumnName.Equals(columnaDeQuery.AliasInterno)).FirstOrDefault()
                    ' Missing columns and Byte() columns are skipped. The area was already chosen
                    ' above, so a skipped first dimension still uses up the row slot, and the next
                    ' dimension goes to the column area.
                    If columnaTabla IsNot Nothing AndAlso Not columnaTabla.DataType Is GetType(Byte()) Then
                        ' Caption and format come from the query column. The column itself is
                        ' stored as DataContext for CustomFieldSort, and SortMode Custom sends
                        ' every comparison to that handler.
                        PivotGrid.Fields.Add(New PivotGridField _
                                                 (columnaDeQuery.AliasInterno, fa) With _
                                                     {
                                                         .Caption = columnaDeQuery.Alias,
                                                         .CellFormat = columnaDeQuery.StringFormat,
                                                         .DataContext = columnaDeQuery,
                                                         .Name = columnaDeQuery.AliasInterno.Zip().Replace("-", "0"),
                                                         .SortMode = FieldSortMode.Custom
                                                        })
                    End If
                Next
                ' The stream is rewound because the save left it at the end. The restored layout
                ' is applied after the areas above, so it can override them.
                ms.Position = 0
                PivotGrid.RestoreLayoutFromStream(ms)

            End If
        End If
    End Sub

End Class
