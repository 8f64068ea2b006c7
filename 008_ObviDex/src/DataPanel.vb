Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

''' <summary>
''' A panel of a sheet: its query, the table its last run gave, the rows selected in it (which
''' filter the panels it propagates to) and how it is drawn.
''' </summary>
<SDL("DATA PANEL")>
Partial Public Class DataPanel
    Implements ICommonPanel, INotifyPropertyChanged, ISydadexSqlStringQuery

    Public Sub New()
    End Sub

    Public Sub New(sheet As Sheet)
        Me.Sheet = sheet
        RefreshGuid()
        Name = String.Format(Literals.PanelParameter, sheet.Paneles.Count + 1)
    End Sub

    Public Property Guid As String Implements ICommonPanel.Guid

    Friend Sub RefreshGuid()
        Guid = Maths.CreateGuid(8)
    End Sub

    Private _Name As String
    Public Property Name As String Implements ICommonPanel.Name
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
            NotifyPropertyChanged()
            NotifyPropertyChanged(NameOf(Nombre))
        End Set
    End Property

    <NoSerialize> Public Property Nombre As String
        Get
            Return Name
        End Get
        Set(value As String)
            Name = value
        End Set
    End Property

    <NoSerialize> Public Property Sheet As Sheet

    Private Property ICommonPanel_Sheet As ICommonSheet Implements ICommonPanel.Sheet
        Get
            Return Sheet
        End Get
        Set(value As ICommonSheet)
            Sheet = CType(value, Sheet)
        End Set
    End Property

    <NoSerialize> Public ReadOnly Property ParentReport As Report
        Get
            Return Sheet?.Report
        End Get
    End Property

    <NoSerialize> Public ReadOnly Property Dashboard As Dashboard
        Get
            Return Sheet?.Dashboard
        End Get
    End Property

    Private _Consulta As SydadexQuery
    Public Property Consulta As SydadexQuery
        Get
            Return _Consulta
        End Get
        Set(value As SydadexQuery)
            _Consulta = value
            If value IsNot Nothing Then value.Panel = Me
            NotifyPropertyChanged()
            RaiseEvent QueryUpdated(Me, EventArgs.Empty)
        End Set
    End Property

    Public Event QueryUpdated As EventHandler

    Friend Sub Initialize(sheet As Sheet, catalog As ICommonCatalog)
        Me.Sheet = sheet
        If Consulta IsNot Nothing Then
            Consulta.Panel = Me
            Consulta.Catalog = catalog
        End If
    End Sub

    Friend Sub UpdateCatalog()
        If Consulta IsNot Nothing Then Consulta.Catalog = ParentReport?.Catalog
    End Sub

#Region "Selection"

    Private _RowViewsSeleccionadas As IEnumerable(Of DataRowView) = {}

    ''' <summary>
    ''' The rows selected in the panel's view. Setting them runs again the panels that the
    ''' selection filters.
    ''' </summary>
    <NoSerialize> Public Property RowViewsSeleccionadas As IEnumerable(Of DataRowView)
        Get
            Return _RowViewsSeleccionadas
        End Get
        Set(value As IEnumerable(Of DataRowView))
            _RowViewsSeleccionadas = If(value, {})
            NotifyPropertyChanged(NameOf(TieneSeleccion))
            ParentReport?.ExecutePendingPanels()
        End Set
    End Property

    Public ReadOnly Property TieneSeleccion As Boolean
        Get
            Return RowViewsSeleccionadas.Any
        End Get
    End Property

    Public Sub ClearSelection()
        _RowViewsSeleccionadas = {}
        NotifyPropertyChanged(NameOf(TieneSeleccion))
    End Sub

    ''' <summary>
    ''' The filter that the selection puts on other panels: each dimension of the query in the
    ''' values of the selected rows. Nothing without a selection.
    ''' </summary>
    Public Function FiltroDeSeleccion() As String
        If Not TieneSeleccion OrElse Consulta Is Nothing Then Return Nothing
        Dim rows = RowViewsSeleccionadas.ToList
        Dim filters As New List(Of String)
        For Each col In Consulta.Columns.Where(Function(c) c.IsEnabled AndAlso Not c.IsMeasure)
            If Not rows.First.Row.Table.Columns.Contains(col.AliasInterno) Then Continue For
            Dim values = rows.Select(Function(r) r.Row(col.AliasInterno)).Distinct.Select(Function(v) v.SydadexSerialize)
            filters.Add($"{col.SydadexExpression.SydadexSql} IN ({String.Join(", ", values)})")
        Next
        Return String.Join(" AND ", filters)
    End Function

    ''' <summary>
    ''' The panels of the sheet whose selection filters this one: those before it from left to
    ''' right, or all the others.
    ''' </summary>
    Public Function PanelesQueMeFiltran() As IEnumerable(Of DataPanel)
        If Sheet Is Nothing Then Return {}
        Dim panels = Sheet.Paneles
        If Sheet.PropagationMode = PropagationMode.LeftToRight Then
            Return panels.Take(Math.Max(0, panels.IndexOf(Me)))
        End If
        Return panels.Where(Function(p) p IsNot Me)
    End Function

#End Region

#Region "Execution"

    Private _Estado As PanelState = PanelState.Cargado
    <NoSerialize> Public Property Estado As PanelState
        Get
            Return _Estado
        End Get
        Private Set(value As PanelState)
            _Estado = value
            NotifyPropertyChanged()
        End Set
    End Property

    Private _DataTable As DataTable
    <NoSerialize> Public Property DataTable As DataTable
        Get
            Return _DataTable
        End Get
        Private Set(value As DataTable)
            _DataTable = value
            NotifyPropertyChanged()
            NotifyPropertyChanged(NameOf(DataTableActivo))
        End Set
    End Property

    ''' <summary>
    ''' The table that the views draw: the last result, or Nothing while it is running again.
    ''' </summary>
    Public ReadOnly Property DataTableActivo As DataTable
        Get
            Return If(Estado = PanelState.Cargado, DataTable, Nothing)
        End Get
    End Property

    <NoSerialize> Public ReadOnly Property UltimoLog As LogQuery
        Get
            Return Dashboard?.Logs.LastOrDefault(Function(l) l.NombrePanel = Name AndAlso l.NombreHoja = Sheet.Name)
        End Get
    End Property

    ''' <summary>
    ''' The Sydadex SQL of the panel's query, where the dashboard reads the variables it uses.
    ''' </summary>
    Public Function SydadexSql() As String Implements ISydadexSqlStringQuery.SydadexSql
        Return Consulta?.SydadexSql
    End Function

    ''' <summary>
    ''' The Sydadex SQL to run: the query under the filters of its report, its sheet and the
    ''' selections of the panels that filter it, with the dashboard's parameters as header.
    ''' </summary>
    Public Function SydadexSqlAEjecutar() As String
        If Consulta Is Nothing Then Return Nothing
        Dim filters As New List(Of String)
        If ParentReport IsNot Nothing Then
            filters.Add(ParentReport.Predicados.SydadexSqlThatAppliesTo(Consulta))
            If Sheet.Predicados IsNot Nothing Then filters.Add(Sheet.Predicados.SydadexSqlThatAppliesTo(Consulta))
        End If
        filters.AddRange(PanelesQueMeFiltran.Select(Function(p) p.FiltroDeSeleccion))
        Dim filter = String.Join(" AND ", filters.Where(Function(f) Not String.IsNullOrEmpty(f)))
        Return Consulta.SydadexSqlSinGuids(filter, Dashboard?.Parameters)
    End Function

    Private SqlEjecutado As String

    Private Function ClaveDeEjecucion() As String
        Return ParentReport?.SydadexSqlSeed & SydadexSqlAEjecutar()
    End Function

    ''' <summary>
    ''' True when the panel has a query whose text, filters or parameters changed since it ran.
    ''' </summary>
    Public ReadOnly Property TieneQueEjecutarse As Boolean
        Get
            Return Consulta IsNot Nothing AndAlso Consulta.Columns.Count > 0 AndAlso SqlEjecutado <> ClaveDeEjecucion()
        End Get
    End Property

    ''' <summary>
    ''' Runs the query on the dashboard's catalog, logging it; an error leaves the panel in the
    ''' Error state with the exception in its log.
    ''' </summary>
    Public Sub Ejecutar()
        Dim sql = SydadexSqlAEjecutar()
        SqlEjecutado = ParentReport?.SydadexSqlSeed & sql
        Dim log As New LogQuery With {.NombreHoja = Sheet?.Name, .NombrePanel = Name, .SydadexSql = sql,
                                      .Catalog = Dashboard.Catalogo, .FechaInicio = Date.Now}
        Dashboard.Logs.Add(log)
        Estado = PanelState.Ejecutando
        Try
            Dim table = Dashboard.ExecuteQuery(sql)
            log.FechaFin = Date.Now
            If log.Cancelado Then Exit Sub
            log.NumRegistros = table.Rows.Count
            log.Ejecutado = True
            _RowViewsSeleccionadas = {}
            _Estado = PanelState.Cargado
            DataTable = table
            NotifyPropertyChanged(NameOf(Estado))
        Catch ex As Exception
            log.FechaFin = Date.Now
            log.Excepcion = ex
            Estado = PanelState.Error
        End Try
    End Sub

    Public Function ExcuteAsync() As Task
        Return Task.Run(AddressOf Ejecutar)
    End Function

#End Region

    Protected Sub NotifyPropertyChanged(<CallerMemberName> Optional propertyName As String = Nothing)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class

''' <summary>
''' Where a panel is in running its query.
''' </summary>
Public Enum PanelState
    Cargado
    Ejecutando
    Actualizando
    [Error]
End Enum
