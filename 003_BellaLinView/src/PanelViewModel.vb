' Presents one DataPanel and its PanelView to bindings as a set of properties that read from the
' panel and write back to it, raising a change notification on each write. Panel events flow the
' other way: PropertyChanged and QueryUpdated become notifications for state, tables and error
' texts, and the view is refreshed once the query reports the Cargado state. Selection arrives
' from the view through SetSelection and the ValoresSeleccionados setter, which store it only in
' the Cargado and Actualizando states; sum, average and counts are derived from it and cached by
' reference. Handlers on the query's columns and predicates must be moved whenever Query is
' replaced, as EditarConsulta does, and released through ClearResources. Commands cover copy,
' paste, query editing, re-execution and diagnostics.
Imports System.Windows
Imports BellaLin
Imports BellaLin.Models
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Paneles
Imports DorsaVel.Controles
Imports DorsaVel.Reports
Imports DevExpress.Xpf.Charts
Imports Sistema = System

Public Class PanelViewModel
    Inherits Common.Model.NotifyPropertyChanged

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on OnStatusChanged and OnQueryUpdated attach to
    ''' whichever panel is assigned; setting the field to Nothing in ClearResources detaches them
    ''' again.
    ''' </summary>
    Friend WithEvents _Panel As DataPanel
    ReadOnly _Vista As PanelView


#Region "Constructor"
#Region "Constructor"

    ''' <summary>
    ''' The panel must already have a query, because the handler is attached to the Predicados
    ''' collection reached through Query?.Predicates.
    ''' </summary>
    Public Sub New(panel As DataPanel, vista As PanelView)
        _Panel = panel
        _Vista = vista
        AddHandler MultiPredicado.Predicados.CollectionChanged, AddressOf OnPredicatesCollectionChanged
    End Sub


    ''' <summary>
    ''' Shows the filter row when an Add brings the count to exactly one, and hides it when a Remove
    ''' or Reset leaves the collection empty. Other changes leave MostrarFiltros as it is, so adding
    ''' a second predicate (count 2) or removing one of three does not undo a manual toggle.
    ''' </summary>
    Private Sub OnPredicatesCollectionChanged(sender As Object, e As Sistema.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If MultiPredicado.Predicados.Count = 0 AndAlso (e.Action = Sistema.Collections.Specialized.NotifyCollectionChangedAction.Remove Or e.Action = Sistema.Collections.Specialized.NotifyCollectionChangedAction.Reset) Then
            MostrarFiltros = False
        ElseIf MultiPredicado.Predicados.Count = 1 AndAlso e.Action = Sistema.Collections.Specialized.NotifyCollectionChangedAction.Add Then
            MostrarFiltros = True
        End If
    End Sub

    ''' <summary>
    ''' Only changes to DataPanel.Estado are relayed here; the panel's other property changes do not
    ''' reach this view model's bindings through this handler.
    ''' </summary>
    Private Sub OnStatusChanged(sender As Object, e As Sistema.ComponentModel.PropertyChangedEventArgs) Handles _Panel.PropertyChanged
        If e.PropertyName = NameOf(DataPanel.Estado) Then RaisePropertyChanged(Nameof(Estado))
    End Sub

    ''' <summary>
    ''' Runs after each query execution. The table notifications come after the state ones, and the
    ''' view is touched only in the Cargado state, so a failed or still-running query leaves the
    ''' view's selection and content as they were.
    ''' </summary>
    Private Sub OnQueryUpdated(sender As Object, e As Sistema.EventArgs) Handles _Panel.QueryUpdated
        RaiseEstadoChanged()
        RaisePropertyChanged(Nameof(DataTable))
        RaisePropertyChanged(Nameof(DataTableActivo))
        RaisePropertyChanged(Nameof(NumCeldasSeleccionadas))

        If Panel.Estado = PanelState.Cargado Then
            Vista.EstablecerSeleccionEnVistaActual()
            Vista.ActualizarVistaActual()
        End If
    End Sub

    ''' <summary>
    ''' Groups the notifications that depend on the panel state. ShowErrorDetailsCommand is included
    ''' because its CanExecute reads the last log's exception, which changes with each execution.
    ''' </summary>
    Private Sub RaiseEstadoChanged()
        RaisePropertyChanged(Nameof(Estado))
        RaisePropertyChanged(Nameof(TextoError))
        RaisePropertyChanged(Nameof(TextoAdvertencia))
        ShowErrorDetailsCommand.RaiseCanExecuteChanged()
    End Sub


    ''' <summary>
    ''' Each of these three commands has a CanExecute that reads panel or dashboard state, so it
    ''' must be re-queried when the base class calls this hook.
    ''' </summary>
    Protected Overrides Sub RaiseCommandsCanExecuteChanged()
        AceptarCambiosCommand.RaiseCanExecuteChanged()
        VerSQLCommand.RaiseCanExecuteChanged()
        CopiarComoServicioCommand.RaiseCanExecuteChanged()
    End Sub

    ''' <summary>
    ''' Selection reported by the view is accepted only in the Cargado or Actualizando state. In
    ''' Cargado it is dropped while the TipoPanel setter is switching the view (CambiandoPanel), so
    ''' a switch of view does not overwrite the stored selection. During Actualizando it is always
    ''' applied.
    ''' </summary>
    Friend Sub SetSelection(rows As IEnumerable(Of DataRow))
        Select Case Panel.Estado
            Case PanelState.Cargado
                If Not CambiandoPanel Then RowsSeleccionadas = rows
            Case PanelState.Actualizando
                RowsSeleccionadas = rows
        End Select
    End Sub

#End Region
#End Region

#Region "Columns"

    ''' <summary>
    ''' Cached column view models, paired with the column collection they were taken from; the
    ''' reference comparison against Columns detects that the query or its columns were replaced.
    ''' </summary>
    Dim _ColumnsViewModels As SydadexQueryColumnViewModelCollection
    Dim _LastColumnsModels As SydadexQueryColumnCollection

    ''' <summary>
    ''' Rebuilds lazily: when there is no cache yet, or Columns now returns a different instance,
    ''' the getter unhooks the old collection, calls DesVincular on it, hooks the new one and caches
    ''' its ViewModels. With an unchanged Columns instance it returns the cache without side
    ''' effects. A query is required, because with none Columns returns Nothing and the AddHandler
    ''' lines fail.
    ''' </summary>
    ReadOnly Property ColumnsViewModels As SydadexQueryColumnViewModelCollection
        Get
            ' Forzar actualización si es necesario
            If _ColumnsViewModels Is Nothing OrElse _LastColumnsModels IsNot Me.Columns Then

                ' Desvincular columnas anteriores
                If _LastColumnsModels IsNot Nothing Then
                    RemoveHandler _LastColumnsModels.ColumnVisibilityChanged, AddressOf OnColumnVisibilityChanged
                    RemoveHandler _LastColumnsModels.ViewModels.ColumnTypeChanged, AddressOf OnColumnTypeChanged
                End If

                ' Must run before _LastColumnsModels is reassigned, because it acts on whatever
                ' that field holds; after the assignment it would unbind the new collection
                ' instead of the old one.
                DesvincularColumnsViewModels()

                ' Crear nuevos objetos
                _LastColumnsModels = Me.Columns

                'Vincular nuevas columnas
                AddHandler _LastColumnsModels.ColumnVisibilityChanged, AddressOf OnColumnVisibilityChanged
                AddHandler _LastColumnsModels.ViewModels.ColumnTypeChanged, AddressOf OnColumnTypeChanged

                ' The same ViewModels collection whose ColumnTypeChanged event was just hooked, so
                ' the cache and the subscription always refer to one object.
                _ColumnsViewModels = Columns.ViewModels

            End If

            Return _ColumnsViewModels
        End Get
    End Property

    ''' <summary>
    ''' Does nothing until a column collection has been bound. It is shared by the ColumnsViewModels
    ''' getter and ClearResources.
    ''' </summary>
    Private Sub DesvincularColumnsViewModels()
        If _LastColumnsModels Is Nothing Then Exit Sub
        _LastColumnsModels.DesVincular()
    End Sub


    ''' <summary>
    ''' Only re-raises TextoAdvertencia, so bindings re-read the panel's warning text after a
    ''' column's type changes.
    ''' </summary>
    Private Sub OnColumnTypeChanged(sender As Object, e As Sistema.EventArgs)
        RaiseWarningChanged()
    End Sub


    ''' <summary>
    ''' Same as OnColumnTypeChanged, for a column being shown or hidden.
    ''' </summary>
    Private Sub OnColumnVisibilityChanged(sender As Object, e As Sistema.EventArgs)
        RaiseWarningChanged()
    End Sub


    Private Sub RaiseWarningChanged()
        RaisePropertyChanged(Nameof(TextoAdvertencia))
    End Sub
#End Region

#Region "TipoPanel"
    ''' <summary>
    ''' Unchanged values are ignored. CambiandoPanel stays True for the whole switch so that
    ''' SetSelection drops selection events from the view being replaced or created. The order
    ''' matters: the panel type is set and DataTableActivo is notified before EstablecerTipoPanel
    ''' builds the new view, and the stored selection is pushed into that view only after it exists.
    ''' Two of the notifications use literal names rather than NameOf.
    ''' </summary>
    Public Property TipoPanel As PanelType
        Get
            Return Panel.TipoPanel
        End Get
        Set(value As PanelType)
            If TipoPanel <> value Then
                CambiandoPanel = True
                Panel.TipoPanel = value
                RaisePropertyChanged(Nameof(DataTableActivo))

                Vista.EstablecerTipoPanel(value)
                RaisePropertyChanged(Nameof(TipoPanel))
                Vista.EstablecerSeleccionEnVistaActual()
                RaisePropertyChanged(Nameof(AngulosVelocimetro))
                RaisePropertyChanged(Nameof(SePermiteIntercambiarArgumentos))
                RaisePropertyChanged("GraficoMostrarBarrasHorizontalmente")
                RaisePropertyChanged("SePermiteMarcadores")
                RaisePropertyChanged(Nameof(EsGraficoXY))
                RaisePropertyChanged(Nameof(TipoPanelEsTabla))
                RaisePropertyChanged(Nameof(TipoPanelEsGridControl))
                RaisePropertyChanged(Nameof(TipoPanelEsGrafico))
                RaisePropertyChanged(Nameof(TipoPanelEsVelocimetro))
                RaisePropertyChanged(Nameof(TipoPanelEsMapa))
                RaisePropertyChanged(Nameof(TipoPanelTieneOpciones))

                RaisePropertyChanged(Nameof(TextoAdvertencia))
                RaisePropertyChanged(Nameof(TextoError))
                CambiandoPanel = False
            End If
        End Set
    End Property

#End Region

#Region "Estado y Tabla de datos"

    ''' <summary>
    ''' True only while the TipoPanel setter is running; SetSelection reads it.
    ''' </summary>
    Dim CambiandoPanel As Boolean

    Public ReadOnly Property Panel As DataPanel
        Get
            Return _Panel
        End Get
    End Property

    Public ReadOnly Property Dashboard As Dashboard
        Get
            Return Panel.Dashboard
        End Get
    End Property

    Public ReadOnly Property Vista As PanelView
        Get
            Return _Vista
        End Get
    End Property

#Region "Columnas Y Filtros"

    ''' <summary>
    ''' Returns Nothing when the panel has no query; the same holds for MultiPredicado.
    ''' </summary>
    Public Function Columns() As SydadexQueryColumnCollection
        Return Query?.Columns
    End Function


    Public Function MultiPredicado() As MultiPredicate
        Return Query?.Predicates
    End Function

#End Region


    Public ReadOnly Property Estado As PanelState
        Get
            Return Panel.Estado
        End Get
    End Property

    Public ReadOnly Property DataTable As DataTable
        Get
            Return Panel.DataTable
        End Get
    End Property

    Public ReadOnly Property DataTableActivo As DataTable
        Get
            Return Panel.DataTableActivo
        End Get
    End Property

    Public ReadOnly Property TextoError As String
        Get
            Return Panel.TextoError
        End Get
    End Property

    Public ReadOnly Property TextoAdvertencia As String
        Get
            Return Panel.TextoAdvertencia
        End Get
    End Property

#End Region

#Region "Selección"

    Dim _UltimaSeleccion As IEnumerable(Of Object)
    Dim _ValoresNumericosSeleccionados As IEnumerable(Of Object)
    ''' <summary>
    ''' Returns an empty array when nothing is selected. Otherwise it keeps the non-null values
    ''' whose type IsNumericType accepts; for example, a selection of {1, "a", Nothing, 2.5} gives
    ''' {1, 2.5}. The list is recomputed when ValoresSeleccionados is a different instance from
    ''' _UltimaSeleccion. That marker is updated only by SumatorioSeleccion, so until the sum has
    ''' been read this getter filters again on every call.
    ''' </summary>
    ReadOnly Property ValoresNumericosSeleccionados As IEnumerable(Of Object)
        Get
            If ValoresSeleccionados Is Nothing Then Return {}
            If _UltimaSeleccion IsNot ValoresSeleccionados Then
                _ValoresNumericosSeleccionados = ValoresSeleccionados.Where(Function(v) v IsNot Nothing AndAlso v.GetType.IsNumericType).ToList
            End If
            Return _ValoresNumericosSeleccionados
        End Get
    End Property

    Dim _SumatorioSeleccion As Double
    ''' <summary>
    ''' Adds each numeric value as Object, so the addition is resolved at run time. It then records
    ''' the selection instance, which makes both this sum and the numeric list cached until
    ''' ValoresSeleccionados is replaced. For example, {1, 2.5} gives 3.5.
    ''' </summary>
    ReadOnly Property SumatorioSeleccion As Double
        Get
            If _UltimaSeleccion IsNot ValoresSeleccionados Then
                _SumatorioSeleccion = 0
                For Each valor In ValoresNumericosSeleccionados
                    _SumatorioSeleccion += valor
                Next

                _UltimaSeleccion = ValoresSeleccionados
            End If
            Return _SumatorioSeleccion
        End Get
    End Property

    ''' <summary>
    ''' Divides by the count of numeric values only, so text cells do not lower the average. {1,
    ''' 2.5, "a"} gives 3.5 / 2 = 1.75, and a selection with no numbers gives 0 instead of a
    ''' division by zero.
    ''' </summary>
    ReadOnly Property PromedioSeleccion As Double
        Get
            If NumValoresNumericosSeleccionados > 0 Then Return SumatorioSeleccion / NumValoresNumericosSeleccionados
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Counts every selected value, numeric or not. With no selection it falls back to the current
    ''' rows of the data grid, but only when that grid is the active view and is loaded; otherwise
    ''' it uses the row count of the whole DataTable.
    ''' </summary>
    ReadOnly Property NumCeldasSeleccionadas As Integer
        Get
            If Not ValoresSeleccionados.IsNullOrEmpty Then Return ValoresSeleccionados.Count

            If Vista.ActualView IsNot Nothing AndAlso
                Vista.ActualView Is Vista.DataGridView AndAlso
                Vista.DataGridView.IsLoaded Then
                Return Vista.DataGridView.CurrentRows.Count
            Else
                Return DataTable.Rows.Count
            End If
        End Get
    End Property

    ''' <summary>
    ''' The divisor used by PromedioSeleccion.
    ''' </summary>
    ReadOnly Property NumValoresNumericosSeleccionados As Integer
        Get
            Return ValoresNumericosSeleccionados.Count
        End Get
    End Property
#End Region

#Region "Consulta"

#Region "Soporte"

    Property Nombre As String
        Get
            Return _Panel.Nombre
        End Get
        Set(value As String)
            _Panel.Nombre = value
            RaisePropertyChanged(Nameof(Nombre))
        End Set
    End Property


    ''' <summary>
    ''' Replacing the query here does not move the predicate handler; EditarConsulta removes it
    ''' before the assignment and adds it after. The ColumnsViewModels getter notices the new
    ''' Columns instance the next time it is read.
    ''' </summary>
    Property Query As SydadexQuery
        Get
            Return _Panel.Consulta
        End Get
        Set(value As SydadexQuery)
            _Panel.Consulta = value
            RaisePropertyChanged(Nameof(Query))
        End Set
    End Property

    ''' <summary>
    ''' Refreshed by ConfigurarTopLimit after its dialog.
    ''' </summary>
    ReadOnly Property ConsultaIsTop As Boolean
        Get
            Return Query.IsTop
        End Get
    End Property

    ReadOnly Property ConsultaEstaOrdenada As Boolean
        Get
            Return Query.EstaOrdenada
        End Get
    End Property

    ReadOnly Property AllowChanges As Boolean
        Get
            Return _Panel.AllowChangesOnQuery
        End Get
    End Property

    ReadOnly Property DashboardIsReadOnly As Boolean
        Get
            Return Dashboard.IsReadOnly
        End Get
    End Property
#End Region

#Region "Propiedades"

    ''' <summary>
    ''' The panel stores DataRowView objects, and the getter projects them back to their rows. The
    ''' setter maps each row to the first view in its table's DefaultView whose Row is that row.
    ''' This is a linear scan per row: selecting n rows in an m-row view costs up to n×m
    ''' comparisons, and a row absent from its DefaultView makes First throw. A Nothing value stores
    ''' Nothing. When the view sits under a PanelProvider, that provider's ClearSelectionCommand is
    ''' re-queried.
    ''' </summary>
    Property RowsSeleccionadas As IEnumerable(Of DataRow)
        Get
            Return _Panel.RowViewsSeleccionadas.Select(Function(view) view.Row)
        End Get
        Set(value As IEnumerable(Of DataRow))
            _Panel.RowViewsSeleccionadas = value?.Select(Function(row) row.Table.DefaultView.Cast(Of DataRowView).First(Function(view) view.Row Is row)).ToList
            RaisePropertyChanged(Nameof(RowsSeleccionadas))
            Vista.LogicalTreeAncestor(Of Reports.PanelProvider)()?.ClearSelectionCommand.RaiseCanExecuteChanged()
        End Set
    End Property


    Private _ValoresSeleccionados As IEnumerable(Of Object)

    ''' <summary>
    ''' Outside the Cargado and Actualizando states a write is discarded with no notification. A new
    ''' instance also invalidates the reference-based caches of the numeric list and the sum, so the
    ''' derived counts are raised with it.
    ''' </summary>
    Property ValoresSeleccionados As IEnumerable(Of Object)
        Get
            Return _ValoresSeleccionados
        End Get
        Set(value As IEnumerable(Of Object))
            'Seleccion solo permitida en estado Cargado o Actualizando
            Select Case Panel.Estado
                Case PanelState.Cargado, PanelState.Actualizando
                    _ValoresSeleccionados = value
                    RaisePropertyChanged(Nameof(ValoresSeleccionados))
                    RaisePropertyChanged(Nameof(SumatorioSeleccion))
                    RaisePropertyChanged(Nameof(PromedioSeleccion))

                    RaisePropertyChanged(Nameof(NumCeldasSeleccionadas))
                    RaisePropertyChanged(Nameof(NumValoresNumericosSeleccionados))

            End Select
        End Set
    End Property


#End Region

#Region "Tabla"

    ''' <summary>
    ''' Each table option below writes straight through to the DataPanel and raises its own
    ''' notification, with no equality check, so assigning the current value still notifies.
    ''' </summary>
    Property PermitirMoverColumnas As Boolean
        Get
            Return Panel.PermitirMoverColumnas
        End Get
        Set(value As Boolean)
            Panel.PermitirMoverColumnas = value
            RaisePropertyChanged(Nameof(PermitirMoverColumnas))
        End Set
    End Property


    Property TablaPermitirOrdenar As Boolean
        Get
            Return Panel.TablaPermitirOrdenar
        End Get
        Set(value As Boolean)
            Panel.TablaPermitirOrdenar = value
            RaisePropertyChanged(Nameof(TablaPermitirOrdenar))
        End Set
    End Property


    Property TablaPermitirFiltrarResultado As Boolean
        Get
            Return Panel.TablaPermitirFiltrarResultado
        End Get
        Set(value As Boolean)
            Panel.TablaPermitirFiltrarResultado = value
            RaisePropertyChanged(Nameof(TablaPermitirFiltrarResultado))
        End Set
    End Property


    Property TablaCombinarCeldas As Boolean
        Get
            Return Panel.TablaCombinarCeldas
        End Get
        Set(value As Boolean)
            Panel.TablaCombinarCeldas = value
            RaisePropertyChanged(Nameof(TablaCombinarCeldas))
        End Set
    End Property


    Property TablaMostrarLineasVerticales As Boolean
        Get
            Return Panel.TablaMostrarLineasVerticales
        End Get
        Set(value As Boolean)
            Panel.TablaMostrarLineasVerticales = value
            RaisePropertyChanged(Nameof(TablaMostrarLineasVerticales))
        End Set
    End Property


    Property TablaMostrarLineasHorizontales As Boolean
        Get
            Return Panel.TablaMostrarLineasHorizontales
        End Get
        Set(value As Boolean)
            Panel.TablaMostrarLineasHorizontales = value
            RaisePropertyChanged(Nameof(TablaMostrarLineasHorizontales))
        End Set
    End Property


    Property TablaMostrarAgrupamiento As Boolean
        Get
            Return Panel.TablaMostrarAgrupamiento
        End Get
        Set(value As Boolean)
            Panel.TablaMostrarAgrupamiento = value
            RaisePropertyChanged(Nameof(TablaMostrarAgrupamiento))
        End Set
    End Property


    Property TablaMostrarSumatorios As Boolean
        Get
            Return Panel.TablaMostrarSumatorios
        End Get
        Set(value As Boolean)
            Panel.TablaMostrarSumatorios = value
            RaisePropertyChanged(Nameof(TablaMostrarSumatorios))
        End Set
    End Property


    Property TablaMostrarCabecerasColumnas As Boolean
        Get
            Return Panel.TablaMostrarCabecerasColumnas
        End Get
        Set(value As Boolean)
            Panel.TablaMostrarCabecerasColumnas = value
            RaisePropertyChanged(Nameof(TablaMostrarCabecerasColumnas))
        End Set
    End Property


    Property TablaMostrarCabecerasFilas As Boolean
        Get
            Return Panel.TablaMostrarCabecerasFilas
        End Get
        Set(value As Boolean)
            Panel.TablaMostrarCabecerasFilas = value
            RaisePropertyChanged(Nameof(TablaMostrarCabecerasFilas))
        End Set
    End Property


    Property TablaAjustarAncho As Boolean
        Get
            Return Panel.TablaAjustarAncho
        End Get
        Set(value As Boolean)
            Panel.TablaAjustarAncho = value
            RaisePropertyChanged(Nameof(TablaAjustarAncho))
        End Set
    End Property


    Property TablaAlternarColorFilas As Boolean
        Get
            Return Panel.TablaAlternarColorFilas
        End Get
        Set(value As Boolean)
            Panel.TablaAlternarColorFilas = value
            RaisePropertyChanged(Nameof(TablaAlternarColorFilas))
        End Set
    End Property


    Property TablaMostrarBusqueda As Boolean
        Get
            Return Panel.TablaMostrarBusqueda
        End Get
        Set(value As Boolean)
            Panel.TablaMostrarBusqueda = value
            RaisePropertyChanged(Nameof(TablaMostrarBusqueda))
        End Set
    End Property

#Region "PivotTable"

    ''' <summary>
    ''' Besides the location, this also notifies PivotTableShowRowTotals, so a binding to that
    ''' property re-reads the panel value after a location change; the column-totals setter notifies
    ''' only itself.
    ''' </summary>
    Property PivotTableRowTotalsLocation As PivotTableRowTotalsLocation
        Get
            Return Panel.PivotTableRowTotalsLocation
        End Get
        Set(value As PivotTableRowTotalsLocation)
            Panel.PivotTableRowTotalsLocation = value
            RaisePropertyChanged(Nameof(PivotTableRowTotalsLocation))
            RaisePropertyChanged(Nameof(PivotTableShowRowTotals))
        End Set
    End Property


    Property PivotTableColumnTotalsLocation As PivotTableColumnTotalsLocation
        Get
            Return Panel.PivotTableColumnTotalsLocation
        End Get
        Set(value As PivotTableColumnTotalsLocation)
            Panel.PivotTableColumnTotalsLocation = value
            RaisePropertyChanged(Nameof(PivotTableColumnTotalsLocation))
        End Set
    End Property

    Property PivotTableShowRowGrandTotals As Boolean
        Get
            Return Panel.PivotTableShowRowGrandTotals
        End Get
        Set(value As Boolean)
            Panel.PivotTableShowRowGrandTotals = value
            RaisePropertyChanged(Nameof(PivotTableShowRowGrandTotals))
        End Set
    End Property


    Property PivotTableShowRowTotals As Boolean
        Get
            Return Panel.PivotTableShowRowTotals
        End Get
        Set(value As Boolean)
            Panel.PivotTableShowRowTotals = value
            RaisePropertyChanged(Nameof(PivotTableShowRowTotals))
        End Set
    End Property


    Property PivotTableShowColumnGrandTotals As Boolean
        Get
            Return Panel.PivotTableShowColumnGrandTotals
        End Get
        Set(value As Boolean)
            Panel.PivotTableShowColumnGrandTotals = value
            RaisePropertyChanged(Nameof(PivotTableShowColumnGrandTotals))
        End Set
    End Property


    Property PivotTableShowColumnTotals As Boolean
        Get
            Return Panel.PivotTableShowColumnTotals
        End Get
        Set(value As Boolean)
            Panel.PivotTableShowColumnTotals = value
            RaisePropertyChanged(Nameof(PivotTableShowColumnTotals))
        End Set
    End Property

#End Region
#End Region

#Region "Grafico"

    ''' <summary>
    ''' Chart and gauge options write through to the DataPanel in the same way as the table options.
    ''' </summary>
    Property GraficoMostrarMarcadores As Boolean
        Get
            Return Panel.GraficoMostrarMarcadores
        End Get
        Set(value As Boolean)
            Panel.GraficoMostrarMarcadores = value
            RaisePropertyChanged(Nameof(GraficoMostrarMarcadores))
        End Set
    End Property


    ''' <summary>
    ''' Neither this setter nor ValorMinimoVelocimtro compares the maximum with the minimum; any
    ''' Double is passed on.
    ''' </summary>
    Property ValorMaximoVelocimtro As Double
        Get
            Return Panel.ValorMaximoVelocimtro
        End Get
        Set(value As Double)
            Panel.ValorMaximoVelocimtro = value
            RaisePropertyChanged(Nameof(ValorMaximoVelocimtro))
        End Set
    End Property


    Property ValorMinimoVelocimtro As Double
        Get
            Return Panel.ValorMinimoVelocimtro
        End Get
        Set(value As Double)
            Panel.ValorMinimoVelocimtro = value
            RaisePropertyChanged(Nameof(ValorMinimoVelocimtro))
        End Set
    End Property


    Property VoltearColoresVelocimetro As Boolean
        Get
            Return Panel.VoltearColoresVelocimetro
        End Get
        Set(value As Boolean)
            Panel.VoltearColoresVelocimetro = value
            RaisePropertyChanged(Nameof(VoltearColoresVelocimetro))
        End Set
    End Property

    ''' <summary>
    ''' Holds a Type rather than an instance; it is stored and returned as given.
    ''' </summary>
    Property TipoEstiloVelocimetro As Type
        Get
            Return Panel.TipoEstiloVelocimetro
        End Get
        Set(value As Type)
            Panel.TipoEstiloVelocimetro = value
            RaisePropertyChanged(Nameof(TipoEstiloVelocimetro))
        End Set
    End Property


    ''' <summary>
    ''' Swapping the arguments changes the panel's active table, so DataTableActivo is notified
    ''' before the flag itself.
    ''' </summary>
    Property GraficoArgumentosIntercambiados As Boolean
        Get
            Return Panel.GraficoArgumentosIntercambiados
        End Get
        Set(value As Boolean)
            Panel.GraficoArgumentosIntercambiados = value
            RaisePropertyChanged(Nameof(DataTableActivo))
            RaisePropertyChanged(Nameof(GraficoArgumentosIntercambiados))
        End Set
    End Property


    Property GraficoMostrarEtiquetas As Boolean
        Get
            Return Panel.GraficoMostrarEtiquetas
        End Get
        Set(value As Boolean)
            Panel.GraficoMostrarEtiquetas = value
            RaisePropertyChanged(Nameof(GraficoMostrarEtiquetas))
        End Set
    End Property


    Property GraficoMostrarLeyenda As Boolean
        Get
            Return Panel.GraficoMostrarLeyenda
        End Get
        Set(value As Boolean)
            Panel.GraficoMostrarLeyenda = value
            RaisePropertyChanged(Nameof(GraficoMostrarLeyenda))
        End Set
    End Property


    Property GraficoAnimado As Boolean
        Get
            Return Panel.GraficoAnimado
        End Get
        Set(value As Boolean)
            Panel.GraficoAnimado = value
            RaisePropertyChanged(Nameof(GraficoAnimado))
        End Set
    End Property


    Property GraficoMostrarLineasPosicion As Boolean
        Get
            Return Panel.GraficoMostrarLineasPosicion
        End Get
        Set(value As Boolean)
            Panel.GraficoMostrarLineasPosicion = value
            RaisePropertyChanged(Nameof(GraficoMostrarLineasPosicion))
        End Set
    End Property


    Property GraficoPermitirNavegacionHorizontal As Boolean
        Get
            Return Panel.GraficoPermitirNavegacionHorizontal
        End Get
        Set(value As Boolean)
            Panel.GraficoPermitirNavegacionHorizontal = value
            RaisePropertyChanged(Nameof(GraficoPermitirNavegacionHorizontal))
        End Set
    End Property


    Property GraficoPermitirNavegacionVertical As Boolean
        Get
            Return Panel.GraficoPermitirNavegacionVertical
        End Get
        Set(value As Boolean)
            Panel.GraficoPermitirNavegacionVertical = value
            RaisePropertyChanged(Nameof(GraficoPermitirNavegacionVertical))
        End Set
    End Property


    Property GraficoCeroSiempreVisible As Boolean
        Get
            Return Panel.GraficoCeroSiempreVisible
        End Get
        Set(value As Boolean)
            Panel.GraficoCeroSiempreVisible = value
            RaisePropertyChanged(Nameof(GraficoCeroSiempreVisible))
        End Set
    End Property

#End Region

#Region "Mapa"

    ''' <summary>
    ''' Map options write through to the DataPanel without any check.
    ''' </summary>
    Property MapaMostrarEscala As Boolean
        Get
            Return Panel.MapaMostrarEscala
        End Get
        Set(value As Boolean)
            Panel.MapaMostrarEscala = value
            RaisePropertyChanged(Nameof(MapaMostrarEscala))
        End Set
    End Property


    Property MapaMostrarControlesNavegacion As Boolean
        Get
            Return Panel.MapaMostrarControlesNavegacion
        End Get
        Set(value As Boolean)
            Panel.MapaMostrarControlesNavegacion = value
            RaisePropertyChanged(Nameof(MapaMostrarControlesNavegacion))
        End Set
    End Property


    Property MapaMostrarCoordenadas As Boolean
        Get
            Return Panel.MapaMostrarCoordenadas
        End Get
        Set(value As Boolean)
            Panel.MapaMostrarCoordenadas = value
            RaisePropertyChanged(Nameof(MapaMostrarCoordenadas))
        End Set
    End Property


    ''' <summary>
    ''' Nullable, so the minimum and maximum can be left unset on the panel.
    ''' </summary>
    Property MapaShapeValorMaximo As Double?
        Get
            Return Panel.MapaShapeValorMaximo
        End Get
        Set(value As Double?)
            Panel.MapaShapeValorMaximo = value
            RaisePropertyChanged(Nameof(MapaShapeValorMaximo))
        End Set
    End Property


    Property MapaShapeValorMinimo As Double?
        Get
            Return Panel.MapaShapeValorMinimo
        End Get
        Set(value As Double?)
            Panel.MapaShapeValorMinimo = value
            RaisePropertyChanged(Nameof(MapaShapeValorMinimo))
        End Set
    End Property


    Property MapaShapeNumColores As Integer
        Get
            Return Panel.MapaShapeNumColores
        End Get
        Set(value As Integer)
            Panel.MapaShapeNumColores = value
            RaisePropertyChanged(Nameof(MapaShapeNumColores))
        End Set
    End Property


    Property MapaShapeNumEscalas As Integer
        Get
            Return Panel.MapaShapeNumEscalas
        End Get
        Set(value As Integer)
            Panel.MapaShapeNumEscalas = value
            RaisePropertyChanged(Nameof(MapaShapeNumEscalas))
        End Set
    End Property


    Property MapCircleCalculateSizeFromIndicator As Boolean
        Get
            Return Panel.MapCircleCalculateSizeFromIndicator
        End Get
        Set(value As Boolean)
            Panel.MapCircleCalculateSizeFromIndicator = value
            RaisePropertyChanged(Nameof(MapCircleCalculateSizeFromIndicator))
        End Set
    End Property


    Property RangoTipoGrafico As RangeChartType
        Get
            Return Panel.RangoTipoGrafico
        End Get
        Set(value As RangeChartType)
            Panel.RangoTipoGrafico = value
            RaisePropertyChanged(Nameof(RangoTipoGrafico))
        End Set
    End Property

#End Region


#Region "Scheduler"

    ''' <summary>
    ''' Reading falls back to Month when the panel has no SchedulerProperties and never creates one;
    ''' writing creates the object first, so the first write turns an absent object into a real one.
    ''' </summary>
    Property SchedulerView As SchedulerViewType
        Get
            If Panel.SchedulerProperties Is Nothing Then Return SchedulerViewType.Month
            Return Panel.SchedulerProperties.View
        End Get
        Set(value As SchedulerViewType)
            If Panel.SchedulerProperties Is Nothing Then Panel.SchedulerProperties = New SchedulerProperties
            Panel.SchedulerProperties.View = value
            RaisePropertyChanged(Nameof(SchedulerView))
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as SchedulerView, with All as the fallback.
    ''' </summary>
    Property SchedulerRepresentationMode As SchedulerRepresentationMode
        Get
            If Panel.SchedulerProperties Is Nothing Then Return SchedulerRepresentationMode.All
            Return Panel.SchedulerProperties.RepresentationMode
        End Get
        Set(value As SchedulerRepresentationMode)
            If Panel.SchedulerProperties Is Nothing Then Panel.SchedulerProperties = New SchedulerProperties
            Panel.SchedulerProperties.RepresentationMode = value
            RaisePropertyChanged(Nameof(SchedulerRepresentationMode))
        End Set
    End Property

#End Region


#Region "Data Input"

    ReadOnly Property DashboardAllowDataInput As Boolean
        Get
            Return Panel.DashboardAllowDataInput
        End Get
    End Property


    ReadOnly Property EsPanelDataInput As Boolean
        Get
            Return Panel.EsPanelDataInput
        End Get
    End Property

    ''' <summary>
    ''' Called after the properties dialog and from NotifyPropertiesLinkedToReportMayHaveChanged,
    ''' because these values combine panel and dashboard settings.
    ''' </summary>
    Friend Sub RaiseDataInputPropertiesChanged()
        RaisePropertyChanged(Nameof(EsPanelDataInput))
        RaisePropertyChanged(Nameof(ActualDataInputAdmiteInsertar))
        RaisePropertyChanged(Nameof(ActualDataInputAdmiteEliminar))
    End Sub

    ''' <summary>
    ''' Inserting is offered only when both the dashboard and the panel allow it;
    ''' ActualDataInputAdmiteEliminar follows the same rule for deleting.
    ''' </summary>
    ReadOnly Property ActualDataInputAdmiteInsertar As Boolean
        Get
            Return DashboardAllowDataInput AndAlso Panel.DataInputAdmiteInsertar
        End Get
    End Property


    ReadOnly Property ActualDataInputAdmiteEliminar As Boolean
        Get
            Return DashboardAllowDataInput AndAlso Panel.DataInputAdmiteEliminar
        End Get
    End Property

#End Region

#End Region


    ''' <summary>
    ''' Remembers the filter row height at the moment the filters are hidden, so that showing them
    ''' again can restore it.
    ''' </summary>
    Dim lastHeigth As GridLength

    ''' <summary>
    ''' A plain auto-property; assigning it raises no notification of its own.
    ''' </summary>
    Property RowZeroHeight As GridLength
    ''' <summary>
    ''' On a change from shown to hidden, the current RowZeroHeight is saved and the row is set to
    ''' Auto; on showing, the saved height is restored. For example, a row of 120 px is stored in
    ''' lastHeigth when hiding and returns as 120 px when shown. Setting True while already True
    ''' skips the save and still reapplies lastHeigth.
    ''' </summary>
    Property MostrarFiltros As Boolean
        Get
            Return Panel.MostrarFiltros
        End Get
        Set(value As Boolean)
            If MostrarFiltros And Not value Then lastHeigth = RowZeroHeight
            Panel.MostrarFiltros = value

            RowZeroHeight = If(value, lastHeigth, GridLength.Auto)
            RaisePropertyChanged(Nameof(MostrarFiltros))
        End Set
    End Property


    ''' <summary>
    ''' Paleta de colores para el gráfico
    ''' </summary>
    Property PredefinedPalette As PredefinedPalette
        Get
            ' The panel keeps its own palette value; ChartPaletteConverter maps it to the chart
            ' library's PredefinedPalette here, and the setter maps it back the other way.
            Return ChartPaletteConverter.Convert(Panel.GraficoPaletaColoresEfectiva)
        End Get
        Set(value As PredefinedPalette)
            Panel.GraficoPaletaColoresEfectiva = ChartPaletteConverter.Convert(value)
            RaisePropertyChanged(Nameof(PredefinedPalette))
        End Set
    End Property

#Region "Notificar cambios"

    ''' <summary>
    ''' Re-raises everything that depends on the dashboard or report rather than on the panel alone:
    ''' the palette, edit permissions, data-input flags and the font properties of each column view
    ''' model.
    ''' </summary>
    Sub NotifyPropertiesLinkedToReportMayHaveChanged()
        RaisePropertyChanged(Nameof(PredefinedPalette))
        RaisePropertyChanged(Nameof(AllowChanges))
        RaisePropertyChanged(Nameof(DashboardIsReadOnly))
        RaiseDataInputPropertiesChanged()
        NotifyReportFontPropertiesMightHaveChanged()
    End Sub


#End Region

#Region "Tipo de Panel"
    ''' <summary>
    ''' This property and the TipoPanelEs* flags below are derived from TipoPanel and have no stored
    ''' state; the TipoPanel setter re-raises all of them.
    ''' </summary>
    ReadOnly Property AngulosVelocimetro As AngulosVelocimetro
        Get
            Return TipoPanel.FormaVelocimetro
        End Get
    End Property


    ReadOnly Property SePermiteIntercambiarArgumentos As Boolean
        Get
            Return TipoPanel.PermiteIntercambiarArgumentos
        End Get
    End Property

    ''' <summary>
    ''' AndAlso skips non-chart types. For charts, a diagram is built by ChartFactory on every read
    ''' only to test whether it is an XYDiagram2D.
    ''' </summary>
    ReadOnly Property EsGraficoXY As Boolean
        Get
            Return TipoPanelEsGrafico AndAlso TypeOf ChartFactory.CreateDiagramByPanelType(TipoPanel) Is XYDiagram2D
        End Get
    End Property


    ReadOnly Property TipoPanelEsTabla As Boolean
        Get
            Return TipoPanel.EsTabla
        End Get
    End Property


    ReadOnly Property TipoPanelEsGridControl As Boolean
        Get
            ' Table types except TablaDinamica count as grid controls.
            Return TipoPanelEsTabla AndAlso TipoPanel <> PanelType.TablaDinamica
        End Get
    End Property


    ReadOnly Property TipoPanelEsGrafico As Boolean
        Get
            Return TipoPanel.EsGrafico
        End Get
    End Property


    ReadOnly Property TipoPanelEsVelocimetro As Boolean
        Get
            Return TipoPanel.EsVelocimetro
        End Get
    End Property


    ReadOnly Property TipoPanelEsMapa As Boolean
        Get
            Return TipoPanel.EsMapa
        End Get
    End Property


    ReadOnly Property TipoPanelTieneOpciones As Boolean
        Get
            ' Every panel type except gauges has an options area.
            Return Not TipoPanelEsVelocimetro
        End Get
    End Property

#End Region


#Region "Métodos Objeto"
    ''' <summary>
    ''' Uses the first indicator column's format, or "N" when the query has no indicators.
    ''' </summary>
    ReadOnly Property FormatoPrimerIndicador As String
        Get
            Dim Indicator = Query.Columns.Indicadores.FirstOrDefault
            Return If(Indicator IsNot Nothing, Indicator.StringFormat, "N")
        End Get
    End Property


    ''' <summary>
    ''' With one indicator, its format is returned. With several, a format is returned only when all
    ''' of them share one distinct format: "C2","C2" gives "C2", while "C2","P0" falls through to
    ''' "N". Zero indicators also give "N".
    ''' </summary>
    Property FormatoIndicadorUnico As String
        Get
            If Query.NumIndicadores = 1 Then
                Return Query.Columns.Indicadores.Single.StringFormat
            ElseIf Query.NumIndicadores > 1 Then
                Dim FormatosIndicadores As New List(Of String)
                For Each Column In Query.Columns.Indicadores
                    If Not FormatosIndicadores.Contains(Column.StringFormat) Then
                        FormatosIndicadores.Add(Column.StringFormat)
                    End If
                Next
                If FormatosIndicadores.Count = 1 Then Return FormatosIndicadores.Single
            End If
            Return "N"
        End Get
        Set(value As String)
        End Set
    End Property


#End Region

#Region "Comandos"
    ''' <summary>
    ''' Enabled when any one of the three business-action names is set on the panel. The state is
    ''' re-evaluated only when RaiseCommandsCanExecuteChanged runs.
    ''' </summary>
    ReadOnly Property AceptarCambiosCommand As New Comando(Sub() Panel.AceptarCambios, Function() (Not String.IsNullOrEmpty(Panel.DataInputAccionDeNegocioParaRows)) OrElse (Not String.IsNullOrEmpty(Panel.DataInputAccionDeNegocioAlPrincipio)) OrElse (Not String.IsNullOrEmpty(Panel.DataInputAccionDeNegocioAlFinal)))
    ReadOnly Property DescartarCambiosCommand As New Comando(Sub() Panel.DescartarCambios)

#Region "Query"
#Region "Comunes"
    ''' <summary>
    ''' These query-editing commands, like NuevaColumnaCalculada and Cerrar, are disabled on a
    ''' read-only dashboard.
    ''' </summary>
    Property PropiedadesConsultaCommand As New Comando(AddressOf PropiedadesConsulta, Function() Panel IsNot Nothing AndAlso Not Dashboard.IsReadOnly)
    Property EditarConsultaCommand As New Comando(AddressOf EditarConsulta, Function() Panel IsNot Nothing AndAlso Not Dashboard.IsReadOnly)

    Property NuevaColumnaCalculadaCommand As New Comando(Sub() DorsaVel.Reports.MetodosColumnas.NuevaColumnaCalculada(Me.Columns), Function() Panel IsNot Nothing AndAlso Not Dashboard.IsReadOnly)

#End Region

    ''' <summary>
    ''' Available once at least one execution has left a log on the panel.
    ''' </summary>
    Property VerSQLCommand As New Comando(Sub() VentanaBase.MostrarVentana(New PanelVerSQL(Panel.UltimoLog)), Function() Panel IsNot Nothing AndAlso Panel.UltimoLog IsNot Nothing)

    Property VerHistorialCommand As New Comando(Sub() VentanaBase.MostrarVentana(New PanelHistorialQueries(Panel.Logs)))
#End Region

    Property LimpiarSeleccionCommand As New Comando(AddressOf LimpiarSeleccion)

#Region "Copiar"
    Property CopiarCommand As New Comando(Sub() CopyDefaultType())

    Property CopyAsImageCommand As New Comando(Sub() Copy(CopyTypes.Image))
    Property CopyAsTableCommand As New Comando(Sub() Copy(CopyTypes.Html))
    Property CopyAsTextCommand As New Comando(Sub() Copy(CopyTypes.Text))
    ''' <summary>
    ''' Offered only when the dashboard has no active data source and its catalog uses server
    ''' endpoints, because CopiarComoServicio builds its URL from that catalog.
    ''' </summary>
    Property CopiarComoServicioCommand As New Comando(AddressOf CopiarComoServicio, Function() Panel IsNot Nothing AndAlso Dashboard.DataSourceActivo Is Nothing AndAlso Dashboard.Catalogo.UsesServerEndPoints)
#End Region

    ''' <summary>
    ''' DataObject.SetData with a Type stores the data under the type's full name, so this check
    ''' matches what CopyDefaultType places on the clipboard.
    ''' </summary>
    Property PastePanelCommand As New Comando(Sub() PastePanel(), Function() System.Windows.Clipboard.ContainsData(GetType(DataPanel).ToString))


    Property MaximizeMinimizeCommand As New Comando(Sub() Vista.MaximizeMinimize())
    Property ReejecutarConsultaCommand As New Comando(AddressOf ReejecutarConsulta)

    Property AbrirMenuConsultaCommand As New Comando(Sub() Vista.AbrirMenuConsulta())
    Property ClearQueryCommand As New Comando(AddressOf ClearQuery)
    Property CerrarCommand As New Comando(Sub() Vista.Cerrar(), Function() Panel IsNot Nothing AndAlso Not Dashboard.IsReadOnly)

    ''' <summary>
    ''' Enabled only while the Control key is held.
    ''' </summary>
    Property GetPanelDebugCommand As New Comando(AddressOf ShowPanelDebug, Function() Device.IsControlKeyDown)

    ''' <summary>
    ''' Shows the full stack trace of the exception in the last log, and is enabled only while such
    ''' an exception exists.
    ''' </summary>
    Property ShowErrorDetailsCommand As New Comando(Sub() PanelTexto.Show(Panel.UltimoLog?.Excepcion?.FullStackTrace, True), Function() Panel?.UltimoLog?.Excepcion IsNot Nothing)

#End Region


    ''' <summary>
    ''' Serializes a PanelDebug wrapper of the panel and shows it as text.
    ''' </summary>
    Private Sub ShowPanelDebug()
        PanelTexto.Show(New DataPanel.PanelDebug(Panel).SydadexSerialize, True)
    End Sub


    ''' <summary>
    ''' The query is re-executed only when the dialog is confirmed, but both flags are re-raised in
    ''' either case.
    ''' </summary>
    Private Sub ConfigurarTopLimit()
        If VentanaBase.MostrarVentana(New PanelSelectTop(Query)) Then ReejecutarConsulta()
        RaisePropertyChanged(Nameof(ConsultaIsTop))
        RaisePropertyChanged(Nameof(ConsultaEstaOrdenada))
    End Sub

    ''' <summary>
    ''' Same pattern as ConfigurarTopLimit, for the query's ordering.
    ''' </summary>
    Private Sub ConfigurarOrderBy()
        If VentanaBase.MostrarVentana(New PanelOrderBy(Query)) Then ReejecutarConsulta()
        RaisePropertyChanged(Nameof(ConsultaEstaOrdenada))
    End Sub


    ''' <summary>
    ''' A confirmed dialog raises a notification with Nothing as the name, which tells bindings that
    ''' every property may have changed, and then refreshes the column fonts. The data-input refresh
    ''' that follows runs whether or not the dialog was confirmed, as long as the dashboard allows
    ''' data input, and it cascades to each column view model.
    ''' </summary>
    Private Sub PropiedadesConsulta()

        If VentanaBase.MostrarVentana(New PanelPropiedadesPanel(Panel) With {.ActualView = Vista.ActualView}) Then
            RaisePropertyChanged(Nothing)
            NotifyReportFontPropertiesMightHaveChanged()
        End If

        If DashboardAllowDataInput Then
            RaiseDataInputPropertiesChanged()
            For Each column As SydadexQueryColumnViewModel In ColumnsViewModels
                column.RaiseDataImputPropertiesHaveChanged()
            Next
        End If

    End Sub


#Region "Copiar"

    ''' <summary>
    ''' Table panels copy every format and other types copy an image. In both cases the serialized
    ''' panel is added under the DataPanel format, which is what enables PastePanelCommand.
    ''' </summary>
    Private Sub CopyDefaultType()
        Dim obj As New DataObject

        If Me.TipoPanel = PanelType.Tabla Then
            Copy(obj, CopyTypes.All)
        Else
            Copy(obj, CopyTypes.Image)
        End If

        obj.SetData(GetType(DataPanel), Panel.SydadexSerialize)

        SystemClipboard.Copy(obj)
    End Sub

    ''' <summary>
    ''' Copies a single format and does not include the serialized panel, so these copies cannot be
    ''' pasted as a panel.
    ''' </summary>
    Private Sub Copy(copyType As CopyTypes)
        Dim obj As New DataObject
        Copy(obj, copyType)
        SystemClipboard.Copy(obj)
    End Sub

    ''' <summary>
    ''' A view that implements ICustomCopy handles the whole copy itself. Otherwise an image request
    ''' copies only the image, and any other request copies every row of DataTable, not just the
    ''' selection, using the query's columns, plus an image when IncludeImage says so.
    ''' </summary>
    Private Sub Copy(obj As DataObject, copyType As CopyTypes)


        If TypeOf Vista.ActualView Is ICustomCopy Then
            CType(Vista.ActualView, ICustomCopy).Copiar(obj, copyType)
            Exit Sub
        End If

        If copyType = CopyTypes.Image Then
            CopyImage(obj)
        Else
            obj.SetTable(Columns, DataTable.Rows.Cast(Of DataRow), copyType)
            If copyType.IncludeImage Then CopyImage(obj)
        End If


    End Sub

    ''' <summary>
    ''' Only gauge and chart panels render an image; for other types the DataObject is left without
    ''' one.
    ''' </summary>
    Private Sub CopyImage(obj As DataObject)
        Dim Imagen As System.Windows.Media.Imaging.RenderTargetBitmap = Nothing
        If TipoPanel.EsVelocimetro Or TipoPanel.EsGrafico Then
            Imagen = Vista.contentControl.ObtenerImagen
        End If
        If Imagen IsNot Nothing Then obj.SetImage(Imagen)
    End Sub

    ''' <summary>
    ''' The URL is built from the query's SQL without guids, with SchemaMode.Both, and is copied as
    ''' plain text.
    ''' </summary>
    Private Sub CopiarComoServicio()
        Dim url As Sistema.Uri = Dashboard.Catalogo.GetDataUrl(Query.SydadexSqlSinGuids, SchemaMode.Both)
        SystemClipboard.Copy(url.ToString)
    End Sub

#End Region

#Region "Pegar"

    ''' <summary>
    ''' Confirmation is asked only when the current query is well defined. The clipboard text is
    ''' then deserialized and its properties copied onto this panel. The grid layout and panel type
    ''' are reapplied to the view before all properties are re-raised and the query is run again.
    ''' </summary>
    Private Sub PastePanel()
        If Panel.ConsultaBienDefinida = False OrElse UserInteraction.Question(Literals.ThePanelWillBeOverwrittenAskWantContinue) Then
            Dim OtroPanel = CStr(Clipboard.GetData(GetType(DataPanel).ToString)).SydadexDeserialize(Of DataPanel)()

            Panel.CopyPanelProperties(OtroPanel)
            Vista.DataGridView.RestoreLayout(Panel)
            Vista.EstablecerTipoPanel(Me.TipoPanel)

            RaisePropertyChanged(Nothing)

            ReejecutarConsulta()
        End If
    End Sub

#End Region

    Public Sub ReejecutarConsulta()
        _Panel.ReejecutarConsulta()
    End Sub

    ''' <summary>
    ''' The view is cleared first, and then rows and values are set to empty arrays rather than
    ''' Nothing, so the counts become zero. The values part is ignored outside the Cargado and
    ''' Actualizando states.
    ''' </summary>
    Private Sub LimpiarSeleccion()
        Vista.LimpiarSeleccion()
        Me.RowsSeleccionadas = {}
        Me.ValoresSeleccionados = {}
    End Sub

    ''' <summary>
    ''' Nothing changes when the dialog is cancelled. On confirmation, the predicate handler is
    ''' removed while MultiPredicado still returns the old query's collection and added again once
    ''' Query is the new one. Notifying ColumnsViewModels makes bindings re-read it, and that read
    ''' rebinds the column handlers.
    ''' </summary>
    Friend Sub EditarConsulta()
        Dim Ventana As New PanelQueryProperties(Query, Dashboard.Catalogo, Dashboard.CatalogDefinition.Location, Dashboard.CatalogGuid)

        If VentanaBase.MostrarVentana(Ventana) Then
            RemoveHandler MultiPredicado.Predicados.CollectionChanged, AddressOf OnPredicatesCollectionChanged
            Query = Ventana.Query
            AddHandler MultiPredicado.Predicados.CollectionChanged, AddressOf OnPredicatesCollectionChanged
            RaisePropertyChanged(Nameof(ColumnsViewModels))
            RaisePropertyChanged(Nameof(FormatoIndicadorUnico))
            RaisePropertyChanged(Nameof(FormatoPrimerIndicador))
        End If
    End Sub


    Friend Function DuplicarPanel() As DataPanel
        Return Panel.Duplicar
    End Function

    ''' <summary>
    ''' Goes through ColumnsViewModels, so the column handlers are rebound first if the query's
    ''' columns were replaced.
    ''' </summary>
    Public Sub NotifyReportUpdateRequested()
        For Each column In ColumnsViewModels
            column.OnReportUpdateRequested()
        Next
    End Sub

    ''' <summary>
    ''' Called after the properties dialog and on report changes, so each column re-raises its font
    ''' properties.
    ''' </summary>
    Public Sub NotifyReportFontPropertiesMightHaveChanged()
        For Each column In ColumnsViewModels
            column.RaiseFontPropertiesChanged()
        Next
    End Sub


    ''' <summary>
    ''' Stores nothing itself. It re-raises the selection properties so bindings re-read the panel
    ''' values, re-queries the clear command and clears the view.
    ''' </summary>
    Public Sub OnSheetClearedSelection()
        RaisePropertyChanged(NameOf(RowsSeleccionadas))
        RaisePropertyChanged(NameOf(ValoresSeleccionados))
        LimpiarSeleccionCommand.RaiseCanExecuteChanged()
        Vista.LimpiarSeleccion()
    End Sub

    ''' <summary>
    ''' Acts on the panel's query directly. If removing the predicates raises a Remove or Reset that
    ''' leaves Predicados empty, OnPredicatesCollectionChanged hides the filter row.
    ''' </summary>
    Private Sub ClearQuery()
        Panel.Consulta.ClearColumns()
        Panel.Consulta.ClearPredicates()
    End Sub

    ''' <summary>
    ''' Undoes each subscription this class made: the column events, the DesVincular binding and the
    ''' predicate handler. The predicate handler has to be removed before _Panel is cleared, because
    ''' MultiPredicado reaches the collection through the panel's query. Clearing the WithEvents
    ''' field also detaches the Handles handlers, and afterwards any member that reads Panel finds
    ''' Nothing.
    ''' </summary>
    Friend Sub ClearResources()
        If _LastColumnsModels IsNot Nothing Then
            RemoveHandler _LastColumnsModels.ColumnVisibilityChanged, AddressOf OnColumnVisibilityChanged
            RemoveHandler _LastColumnsModels.ViewModels.ColumnTypeChanged, AddressOf OnColumnTypeChanged
        End If
        DesvincularColumnsViewModels()
        RemoveHandler Me.MultiPredicado.Predicados.CollectionChanged, AddressOf OnPredicatesCollectionChanged
        _Panel = Nothing
    End Sub

End Class
