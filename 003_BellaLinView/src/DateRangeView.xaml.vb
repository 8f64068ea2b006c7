' Shows a date-to-value series from a two-column DataTable in a range control and exposes the
' chosen date span as a selection of rows. ItemsSource and ColumnsSource supply the data and
' describe its columns. Actualizar turns the rows into DisplayItems, and it does this only after
' checking that there is one Date dimension and one indicator. StartDate and EndDate hold the
' chosen span. A change to either date raises SelectedRangeChanged once both are set.
' FilasSeleccionadas then filters ItemsSource to the rows that fall inside that span.
Imports System.Windows
Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel.Reports

Public Class DateRangeView
    Implements IControlConSeleccion, IPanelContentView

    ''' <summary>
    ''' Starts True, and nothing in this class changes it.
    ''' </summary>
    Private _UpdateOnActivateView As Boolean = True

    Public ReadOnly Property UpdateOnActivateView As Boolean Implements IPanelContentView.UpdateOnActivateView
        Get
            Return _UpdateOnActivateView
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Read-only from outside the class: only code holding this key, which means Actualizar, can
    ''' replace the list the chart binds to.
    ''' </summary>
    Private Shared ReadOnly DisplayItemsPropertyKey As DependencyPropertyKey =
        DependencyProperty.RegisterReadOnly(
    "DisplayItems", GetType(IEnumerable(Of DateRangeItem)), GetType(DateRangeView),
    New FrameworkPropertyMetadata(Nothing))

    Public Shared ReadOnly DisplayItemsProperty As DependencyProperty = DisplayItemsPropertyKey.DependencyProperty

    Public Shared ReadOnly ItemsSourceProperty As DependencyProperty =
        DependencyProperty.Register("ItemsSource", GetType(DataTable), GetType(DateRangeView))


    Public Shared ReadOnly MarkersVisibleProperty As DependencyProperty =
        DependencyProperty.Register("MarkersVisible", GetType(Boolean), GetType(DateRangeView))

    Public Shared ReadOnly RangeChartTypeProperty As DependencyProperty =
        DependencyProperty.Register("RangeChartType", GetType(RangeChartType), GetType(DateRangeView), New FrameworkPropertyMetadata(RangeChartType.Area, AddressOf RangeChartTypeChanged))

    Public Shared ReadOnly ColumnsSourceProperty As DependencyProperty =
        DependencyProperty.Register("ColumnsSource", GetType(SydadexQueryColumnCollection), GetType(DateRangeView))

    ''' <summary>
    ''' StartDate and EndDate share the RangeChanged callback, so editing either end runs the same
    ''' check.
    ''' </summary>
    Public Shared ReadOnly StartDateProperty As DependencyProperty =
        DependencyProperty.Register("StartDate", GetType(Nullable(Of Date)), GetType(DateRangeView), New FrameworkPropertyMetadata(AddressOf RangeChanged))

    Public Shared ReadOnly EndDateProperty As DependencyProperty =
        DependencyProperty.Register("EndDate", GetType(Nullable(Of Date)), GetType(DateRangeView), New FrameworkPropertyMetadata(AddressOf RangeChanged))

    Public Property DisplayItems As IEnumerable(Of DateRangeItem)
        Get
            Return GetValue(DisplayItemsProperty)
        End Get
        Protected Set(value As IEnumerable(Of DateRangeItem))
            SetValue(DisplayItemsPropertyKey, value)
        End Set
    End Property

    Public Property ItemsSource As DataTable
        Get
            Return GetValue(ItemsSourceProperty)
        End Get
        Set(value As DataTable)
            SetValue(ItemsSourceProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Single() needs exactly one dimension column, which ColumnsSourceValid checks first. The
    ''' method returns Nothing when that column is not typed as Date, and Actualizar then builds no
    ''' items.
    ''' </summary>
    Private Function AliasDimensionDateTime() As String
        Dim aliasDimension As String = ColumnsSource.Dimensiones.Single().AliasInterno

        If ItemsSource.Columns(aliasDimension).DataType Is GetType(Date) Then
            Return aliasDimension
        End If

        Return Nothing

    End Function

    Public Property MarkersVisible As Boolean
        Get
            Return GetValue(MarkersVisibleProperty)
        End Get
        Set(value As Boolean)
            SetValue(MarkersVisibleProperty, value)
        End Set
    End Property

    Public Property RangeChartType As RangeChartType
        Get
            Return GetValue(RangeChartTypeProperty)
        End Get
        Set(value As RangeChartType)
            SetValue(RangeChartTypeProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The callback runs only when the value changes, so it never runs for the default Area and
    ''' rangeclient keeps the view it starts with. Any value other than the three listed leaves the
    ''' current view in place.
    ''' </summary>
    Private Shared Sub RangeChartTypeChanged(obj As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim control As DateRangeView = DirectCast(obj, DateRangeView)
        Select Case control.RangeChartType
            Case Models.RangeChartType.Area
                control.rangeclient.View = New DevExpress.Xpf.Charts.RangeControlClient.RangeControlClientAreaView
            Case Models.RangeChartType.Line
                control.rangeclient.View = New DevExpress.Xpf.Charts.RangeControlClient.RangeControlClientLineView
            Case Models.RangeChartType.Bar
                control.rangeclient.View = New DevExpress.Xpf.Charts.RangeControlClient.RangeControlClientBarView
            Case Else
            Return
        End Select

    End Sub

    Public Property ColumnsSource As SydadexQueryColumnCollection
        Get
            Return GetValue(ColumnsSourceProperty)
        End Get
        Set(value As SydadexQueryColumnCollection)
            SetValue(ColumnsSourceProperty, value)
        End Set
    End Property

    Public Property StartDate As Nullable(Of Date)
        Get
            Return GetValue(StartDateProperty)
        End Get
        Set(value As Nullable(Of Date))
            SetValue(StartDateProperty, value)
        End Set
    End Property

    Public Property EndDate As Nullable(Of Date)
        Get
            Return GetValue(EndDateProperty)
        End Get
        Set(value As Nullable(Of Date))
            SetValue(EndDateProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The event is raised only when both ends are set. Setting the second date of a new range
    ''' raises it, but clearing one end never does.
    ''' </summary>
    Private Shared Sub RangeChanged(obj As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim uc As DateRangeView = DirectCast(obj, DateRangeView)
        If (uc.StartDate.HasValue AndAlso uc.EndDate.HasValue) Then
            uc.RaiseSelectedRangeChanged()
        End If
    End Sub

    Public Event SelectedRangeChanged As EventHandler

    Private Sub RaiseSelectedRangeChanged()
        RaiseEvent SelectedRangeChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The collection must describe exactly two columns, one of them the dimension. Together with
    ''' Indicadores.Single() in Actualizar, this means the other column is the one indicator.
    ''' </summary>
    Private Function ColumnsSourceValid() As Boolean
        Return ColumnsSource IsNot Nothing AndAlso ColumnsSource.Count = 2 AndAlso ColumnsSource.Dimensiones.Count = 1
    End Function

    Sub SetSeleccion(rowViews As IEnumerable(Of DataRowView)) Implements IControlConSeleccion.SetSeleccion
    End Sub

    ''' <summary>
    ''' EndDate is cleared first. Each step then leaves at least one end empty, so RangeChanged
    ''' raises nothing while clearing.
    ''' </summary>
    Public Sub ClearSelection() Implements IControlConSeleccion.ClearSelection
        EndDate = Nothing
        StartDate = Nothing
    End Sub

    Private LoadedDataTable As DataTable

    ''' <summary>
    ''' Rebuilds only when ItemsSource is a different table object from the last one seen. Changes
    ''' to rows of the same table are not picked up.
    ''' </summary>
    Sub Actualizar() Implements IPanelContentView.Actualizar
        If LoadedDataTable IsNot ItemsSource Then
            ' The new table is recorded before it is validated. A table that fails the checks
            ' below is not examined again until ItemsSource changes, and DisplayItems keeps its
            ' previous list.
            LoadedDataTable = ItemsSource
            If ItemsSource IsNot Nothing AndAlso ItemsSource.Columns.Count = 2 AndAlso ColumnsSourceValid() Then
                Dim XDimension As String = AliasDimensionDateTime()
                If String.IsNullOrEmpty(XDimension) Then
                    Return
                End If

                Dim YIndicador As String = ColumnsSource.Indicadores.Single().AliasInterno

                ' One DateRangeItem per row, in row order. The date column becomes Argument and
                ' the indicator column becomes Value.
                Dim newList = ItemsSource.Rows.Cast(Of DataRow).Select(Function(row) New DateRangeItem(row, XDimension, YIndicador)).ToList()

                DisplayItems = newList
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns Nothing unless ItemsSource, a valid ColumnsSource and both dates are all present.
    ''' </summary>
    Public ReadOnly Property FilasSeleccionadas As IEnumerable(Of DataRow) Implements IControlConSeleccion.FilasSeleccionadas
        Get
            If (ItemsSource IsNot Nothing AndAlso ColumnsSourceValid() AndAlso StartDate.HasValue AndAlso EndDate.HasValue) Then
                Dim aliasDimensionX As String = ColumnsSource.Dimensiones.First().AliasInterno
                ' Both bounds are inclusive. For a dimension aliased Fecha, the filter reads
                ' "Fecha >= '<start>' AND Fecha <= '<end>'", with each date formatted by
                ' ToIsoFormat and quoted for DataTable.Select.
                Return ItemsSource.Select(String.Format("{0} >= '{1}' AND {0} <= '{2}'", aliasDimensionX, StartDate.Value.ToIsoFormat(), EndDate.Value.ToIsoFormat()))
            Else
                Return Nothing
            End If
        End Get
    End Property

End Class

''' <summary>
''' Holds one chart point, read by column name from a row when it is built. Later edits to the row
''' are not reflected.
''' </summary>
Public Class DateRangeItem
    Public Property Argument As Object
    Public Property Value As Object

    Public Sub New(row As DataRow, arg As String, value As String)
        Me.Argument = row(arg)
        Me.Value = row(value)
    End Sub

End Class
