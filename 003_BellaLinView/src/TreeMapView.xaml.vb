' Shows a DataTable as a tree map and exposes the user's selection as DataRows. DataSource,
' ColumnsSource and Palette are dependency properties set from outside; Actualizar reads the first
' two and configures the tree map's flat data adapter, while Palette changes are copied straight
' into CustomPalette. The last dimension column gives the tile labels, the earlier ones become
' group levels, and the first indicator gives the tile values. The selection can be read, cleared
' or set, and a mouse-up on the tree map raises SelectionChanged.
Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel
Imports DorsaVel.Reports
Imports DevExpress.Xpf.Charts
Imports DevExpress.Xpf.TreeMap
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input

Public Partial Class TreeMapView
  Implements IPanelContentView, IControlConSeleccion
  Public ReadOnly Property UpdateOnActivateView As Boolean = True Implements IPanelContentView.UpdateOnActivateView
  Public Shared ReadOnly DataSourceProperty As DependencyProperty = DependencyProperty.Register("DataSource", GetType(System.Data.DataTable), GetType(TreeMapView))
  Public Shared ReadOnly ColumnsSourceProperty As DependencyProperty = DependencyProperty.Register("ColumnsSource", GetType(SydadexQueryColumnCollection), GetType(TreeMapView))
  Public Shared ReadOnly PaletteProperty As DependencyProperty = DependencyProperty.Register("Palette", GetType(PredefinedPalette), GetType(TreeMapView), New FrameworkPropertyMetadata(AddressOf PaletteChanged))
#Region "Propiedades"
  Private Shared Sub PaletteChanged(obj As DependencyObject, e As DependencyPropertyChangedEventArgs)
    Dim chart = CType(obj, TreeMapView)
    ' CustomPalette is emptied first, so a null Palette leaves it with no colours.
    chart.CustomPalette.Colors.Clear()
    If chart.Palette IsNot Nothing Then
      For i = 0 To chart.Palette.Count - 1
        Dim color = chart.Palette(i)
        chart.CustomPalette.Colors.Add(color)
      Next

    End If
  End Sub
  Public Property DataSource As System.Data.DataTable
    Get
      Return GetValue(DataSourceProperty)
    End Get
    Set(value As System.Data.DataTable)
      SetValue(DataSourceProperty, value)
    End Set
  End Property

  Public Property ColumnsSource As SydadexQueryColumnCollection
    Get
      Return GetValue(ColumnsSourceProperty)
    End Get
    Set(value As SydadexQueryColumnCollection)
      SetValue(ColumnsSourceProperty, value)
    End Set
  End Property
  Public Property Palette As PredefinedPalette
    Get
      Return GetValue(PaletteProperty)
    End Get
    Set(value As PredefinedPalette)
      SetValue(PaletteProperty, value)
    End Set
  End Property
  Public ReadOnly Property DataAdapter As TreeMapFlatDataAdapter
    Get
      Return TreeMap.DataAdapter
    End Get
  End Property

  Public Event SelectionChanged As MouseButtonEventHandler
  Public ReadOnly Property FilasSeleccionadas As IEnumerable(Of DataRow) Implements IControlConSeleccion.FilasSeleccionadas
    Get
      ' Only DataRowView items whose rows are not deleted are returned, since a deleted row's
      ' values cannot be read; ToList returns a snapshot of the current selection.
      Return (From item In TreeMap.SelectedItems.Cast(Of Object)()
              Where TypeOf item Is DataRowView
              Let drv = CType(item, DataRowView)
              Where drv.Row.RowState <> DataRowState.Deleted
              Select drv.Row).ToList()
    End Get
  End Property
#End Region

  ''' <summary>
  ''' Holds the DataTable instance last applied, so Actualizar rebuilds only when a different
  ''' instance is assigned, not when the same table's contents change.
  ''' </summary>
  Private LoadedDataTable As DataTable
  Public Sub Actualizar() Implements IPanelContentView.Actualizar
    If LoadedDataTable IsNot Me.DataSource Then
      LoadedDataTable = Me.DataSource
      Dim comprobaciones = DataPanel.ComprobacionesMapas(ColumnsSource, DataSource, PanelType.TreeMap)

      ' An empty result from the checks means the columns fit a tree map; any message leads to the
      ' else branch, which leaves the adapter empty.
      If String.IsNullOrEmpty(comprobaciones) Then
        DataAdapter.Groups.Clear()
        DataAdapter.DataSource = Me.DataSource
        DataAdapter.LabelDataMember = ColumnsSource.Dimensiones.LastOrDefault()?.AliasInterno
        DataAdapter.ValueDataMember = ColumnsSource.Indicadores.FirstOrDefault()?.AliasInterno
        ' The doubled braces stay literal, so an indicator format of N2 gives the pattern {L}:
        ' {V:N2}.
        TreeMap.ToolTipPattern = $"{{L}}: {{V:{ColumnsSource.Indicadores.FirstOrDefault()?.StringFormat}}}"
        TreeMap.ToolTipGroupPattern = $"{{L}}: {{V:{ColumnsSource.Indicadores.FirstOrDefault()?.StringFormat}}}"
        Dispatcher.BeginInvoke(Sub()
                                 ' Every dimension except the last becomes a group level: with
                                 ' Region, Country and City, Region and Country are groups and
                                 ' City labels the tiles; with a single dimension the loop runs
                                 ' from 0 to -1 and adds none. The groups are added later on the
                                 ' dispatcher, so they are not yet present when Actualizar
                                 ' returns.
                                 For n = 0 To ColumnsSource.Dimensiones.Count - 2
                                   DataAdapter.Groups.Add(New TreeMapGroupDefinition() With {.GroupDataMember = ColumnsSource.Dimensiones(n).AliasInterno})
                                 Next
                               End Sub, Windows.Threading.DispatcherPriority.Render)
      Else
        DataAdapter.Groups.Clear()
        DataAdapter.LabelDataMember = String.Empty
        DataAdapter.ValueDataMember = String.Empty
        DataAdapter.DataSource = Nothing
      End If
    End If
  End Sub

  Public Sub ClearSelection() Implements IControlConSeleccion.ClearSelection
    If TreeMap.SelectedItems IsNot Nothing Then
      TreeMap.SelectedItems.Clear()
    End If
  End Sub
  Public Sub SetSeleccion(rowViews As IEnumerable(Of DataRowView)) Implements IControlConSeleccion.SetSeleccion
    ' The selection is applied later on the dispatcher, not before this method returns.
    Dispatcher.BeginInvoke(Sub() TreeMap.SelectedItems = rowViews, Windows.Threading.DispatcherPriority.Render)
  End Sub
  ''' <summary>
  ''' SelectionChanged is tied to mouse-up, so selections made through SetSeleccion or
  ''' ClearSelection do not raise it.
  ''' </summary>
  Private Sub TreeMapSelectionChanged(sender As Object, e As MouseButtonEventArgs) Handles TreeMap.MouseUp
    RaiseEvent SelectionChanged(Me, e)
  End Sub
End Class
