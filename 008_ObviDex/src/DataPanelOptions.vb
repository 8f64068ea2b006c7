Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

''' <summary>
''' The rest of DataPanel: how it is drawn (table, pivot table, chart, map, gauge, date range,
''' scheduler), its data input, and copies of it.
''' </summary>
Partial Public Class DataPanel

    ''' <summary>
    ''' The gauge style of new gauge panels; the program sets it at start.
    ''' </summary>
    Public Shared Property DefaultGaugeType As Type

    ''' <summary>
    ''' Setting the type also reports TextoAdvertencia as changed, because its warnings depend on
    ''' the type's family, so a view showing the warning rereads it.
    ''' </summary>
    Private _TipoPanel As PanelType = PanelType.Tabla
    Public Property TipoPanel As PanelType
        Get
            Return _TipoPanel
        End Get
        Set(value As PanelType)
            _TipoPanel = value
            NotifyPropertyChanged()
            NotifyPropertyChanged(NameOf(TextoAdvertencia))
        End Set
    End Property

    Public Property FontProperties As IFontProperties

    ''' <summary>
    ''' Gives the same object as Consulta under another name, and is marked NoSerialize, so the
    ''' query is not written to the file a second time.
    ''' </summary>
    <NoSerialize> Public ReadOnly Property Query As SydadexQuery
        Get
            Return Consulta
        End Get
    End Property

    Public Property MostrarFiltros As Boolean = True
    Public Property PermitirMoverColumnas As Boolean = True

#Region "Table and pivot table"
    Public Property TablaFormato As String
    Public Property TablaDinamicaFormato As String
    Public Property TablaAjustarAncho As Boolean = True
    Public Property TablaAlternarColorFilas As Boolean
    Public Property TablaCombinarCeldas As Boolean
    Public Property TablaMostrarAgrupamiento As Boolean
    Public Property TablaMostrarBusqueda As Boolean
    Public Property TablaMostrarCabecerasColumnas As Boolean = True
    Public Property TablaMostrarCabecerasFilas As Boolean
    Public Property TablaMostrarLineasHorizontales As Boolean = True
    Public Property TablaMostrarLineasVerticales As Boolean = True
    Public Property TablaMostrarSumatorios As Boolean
    Public Property TablaPermitirFiltrarResultado As Boolean = True
    Public Property TablaPermitirOrdenar As Boolean = True
    Public Property PivotTableShowRowTotals As Boolean = True
    Public Property PivotTableShowRowGrandTotals As Boolean = True
    Public Property PivotTableShowColumnTotals As Boolean = True
    Public Property PivotTableShowColumnGrandTotals As Boolean = True
    Public Property PivotTableRowTotalsLocation As PivotTableRowTotalsLocation
    Public Property PivotTableColumnTotalsLocation As PivotTableColumnTotalsLocation
#End Region

#Region "Chart"
    Public Property GraficoAnimado As Boolean
    Public Property GraficoArgumentosIntercambiados As Boolean
    Public Property GraficoCeroSiempreVisible As Boolean = True
    Public Property GraficoMostrarEtiquetas As Boolean
    Public Property GraficoMostrarLeyenda As Boolean = True
    Public Property GraficoMostrarLineasPosicion As Boolean
    Public Property GraficoMostrarMarcadores As Boolean
    Public Property GraficoPermitirNavegacionHorizontal As Boolean
    Public Property GraficoPermitirNavegacionVertical As Boolean

    ''' <summary>
    ''' The panel's own palette; Default takes the dashboard's.
    ''' </summary>
    Public Property GraficoPaleta As ChartPalette

    ''' <summary>
    ''' When GraficoPaleta is Default and the panel belongs to a dashboard, this returns the
    ''' dashboard's palette. Setting it only writes GraficoPaleta, so setting Default makes the
    ''' panel follow the dashboard again.
    ''' </summary>
    <NoSerialize> Public Property GraficoPaletaColoresEfectiva As ChartPalette
        Get
            If GraficoPaleta = ChartPalette.Default AndAlso Dashboard IsNot Nothing Then Return Dashboard.DefaultChartPalete
            Return GraficoPaleta
        End Get
        Set(value As ChartPalette)
            GraficoPaleta = value
        End Set
    End Property

    Public Property RangoTipoGrafico As RangeChartType
#End Region

#Region "Map, gauge and scheduler"
    Public Property MapCircleCalculateSizeFromIndicator As Boolean = True
    Public Property MapaMostrarControlesNavegacion As Boolean = True
    Public Property MapaMostrarCoordenadas As Boolean
    Public Property MapaMostrarEscala As Boolean
    Public Property MapaShapeNumColores As Integer = 5
    Public Property MapaShapeNumEscalas As Integer = 5
    Public Property MapaShapeValorMaximo As Double?
    Public Property MapaShapeValorMinimo As Double?

    ''' <summary>
    ''' DefaultGaugeType is read once, when each panel is built, so panels built before the program
    ''' sets it keep whatever the shared property held then.
    ''' </summary>
    Public Property TipoEstiloVelocimetro As Type = DefaultGaugeType
    Public Property ValorMaximoVelocimtro As Double = 100
    Public Property ValorMinimoVelocimtro As Double
    Public Property VoltearColoresVelocimetro As Boolean

    Public Property SchedulerProperties As SchedulerProperties
#End Region

#Region "State"

    ''' <summary>
    ''' Whether the user may change the query: not on a read-only dashboard.
    ''' </summary>
    Public ReadOnly Property AllowChangesOnQuery As Boolean
        Get
            ' A panel with no dashboard counts as editable.
            Return Dashboard Is Nothing OrElse Not Dashboard.IsReadOnly
        End Get
    End Property

    ''' <summary>
    ''' The query must exist and have at least one column. An empty column list counts as not
    ''' defined.
    ''' </summary>
    Public ReadOnly Property ConsultaBienDefinida As Boolean
        Get
            Return Consulta IsNot Nothing AndAlso Consulta.Columns.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Builds a new list on each read from the dashboard's logs, matching panel name and sheet
    ''' name. Two panels with the same name on the same sheet therefore see each other's entries.
    ''' </summary>
    <NoSerialize> Public ReadOnly Property Logs As List(Of LogQuery)
        Get
            If Dashboard Is Nothing Then Return New List(Of LogQuery)
            Return Dashboard.Logs.Where(Function(l) l.NombrePanel = Name AndAlso l.NombreHoja = Sheet?.Name).ToList
        End Get
    End Property

    Public ReadOnly Property TextoError As String
        Get
            ' The message is only given in the Error state, and is Nothing when the last log or
            ' its exception is missing.
            If Estado <> PanelState.Error Then Return Nothing
            Return UltimoLog?.Excepcion?.Message
        End Get
    End Property

    ''' <summary>
    ''' Why the panel's type can't draw its result, or Nothing when it can.
    ''' </summary>
    Public ReadOnly Property TextoAdvertencia As String
        Get
            ' Without a result or a query there is nothing to judge, so no warning is given.
            ' Indicators are the enabled measure columns.
            If DataTableActivo Is Nothing OrElse Consulta Is Nothing Then Return Nothing
            Dim rows = DataTableActivo.Rows.Count
            Dim indicators = Consulta.Columns.Where(Function(c) c.IsEnabled AndAlso c.IsMeasure).Count
            ' The family check runs before the general limits, so the more specific message wins.
            ' For example, a pie with 1500 rows stops here with the thousand-record message, not
            ' the ten-thousand one.
            Select Case TipoPanel.SuperType
                Case PanelSuperType.GráficoBarras, PanelSuperType.GráficoCircular
                    If rows > 1000 Then Return Literals.CannotRepresentBarOrPieChartsWithMoreThanThousandRecords
                Case PanelSuperType.GráficoDispersión
                    If indicators < 2 Then Return Literals.ScatterChartsNeedAtLeastTwoIndicatorsInOrderToShowTheXAxisAndYAxis
                    If indicators > 3 Then Return Literals.ScatterChartsAtMostAllowThreeIndicatorsInOrderToShowTheXAxysYAxisAndThickness
            End Select
            If TipoPanel.EsGrafico AndAlso rows > 10000 Then Return Literals.CannotRepresentAnyKindOfChartWithMoreThanTenThousandRecords
            If TipoPanel.EsMapa AndAlso rows > 2000 Then Return Literals.CannotBeRepresentedMapsWithMoreThanTwoThousandRecords
            ' Example: a pie with 500 rows and no measure passes the limits above and stops here.
            If (TipoPanel.EsMapa OrElse TipoPanel.SuperType = PanelSuperType.GráficoCircular) AndAlso indicators = 0 Then Return Literals.PieChartsMapsNeedAtLeastOneIndicator
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Why the columns and rows can't be drawn as a map of the type, or Nothing when they can.
    ''' </summary>
    Public Shared Function ComprobacionesMapas(columns As SydadexQueryColumnCollection, table As DataTable, type As PanelType) As String
        ' The checks run in a fixed order: geographic dimension (not needed by TreeMap), then a
        ' useful indicator, then the 2000-row limit. A Shapes map with no geographic dimension and
        ' 3000 rows gets the geographic message.
        If columns Is Nothing OrElse table Is Nothing Then Return Nothing
        If type <> PanelType.TreeMap AndAlso Not columns.DimensionesGeograficas.Any Then Return Literals.MapsRequireOneGeographicDimension
        If Not columns.IndicadoresUtiles.Any Then Return Literals.PieChartsMapsNeedAtLeastOneIndicator
        If table.Rows.Count > 2000 Then Return Literals.CannotBeRepresentedMapsWithMoreThanTwoThousandRecords
        Return Nothing
    End Function

    ''' <summary>
    ''' Why the columns can't be drawn in a scheduler, which needs a date dimension, or Nothing.
    ''' </summary>
    Public Shared Function ComprobacionesDeSchedule(columns As SydadexQueryColumnCollection) As String
        ' Missing columns give no message, as does any dimension of type Date. Otherwise the
        ' message is formatted with 1 and the type name "DateTime".
        If columns Is Nothing OrElse columns.DimensionsOfType(Of Date).Any Then Return Nothing
        Return String.Format(Literals.AtLeastParameterParameterMustBeSelected, 1, GetType(Date).Name)
    End Function

    Public Sub Eliminar()
        ' Does nothing when the panel is not in a sheet.
        Sheet?.Paneles.Remove(Me)
    End Sub

    ''' <summary>
    ''' Runs the query again although nothing changed.
    ''' </summary>
    Public Sub ReejecutarConsulta()
        ' The record of the last executed SQL is cleared before the call, so the run does not
        ' start from that record.
        SqlEjecutado = Nothing
        ExcuteAsync()
    End Sub

#End Region

#Region "Data input"

    Public ReadOnly Property DashboardAllowDataInput As Boolean
        Get
            Return Dashboard IsNot Nothing AndAlso Dashboard.AllowDataInput
        End Get
    End Property

    ''' <summary>
    ''' Needs both the dashboard's permission and at least one data-input column. OfType skips
    ''' collection entries that are not SydadexQueryColumn.
    ''' </summary>
    Public ReadOnly Property EsPanelDataInput As Boolean
        Get
            Return DashboardAllowDataInput AndAlso Consulta IsNot Nothing AndAlso
                Consulta.Columns.OfType(Of SydadexQueryColumn).Any(Function(c) c.EsColumnaDataInput)
        End Get
    End Property

    Public Property DataInputAdmiteInsertar As Boolean
    Public Property DataInputAdmiteEliminar As Boolean

    ''' <summary>
    ''' The business action run for each changed row; ValueOf(alias) stands for the row's value.
    ''' </summary>
    Public Property DataInputAccionDeNegocioParaRows As String
    ''' <summary>
    ''' These two actions run once, before and after the per-row actions, and also when no row has
    ''' changed.
    ''' </summary>
    Public Property DataInputAccionDeNegocioAlPrincipio As String
    Public Property DataInputAccionDeNegocioAlFinal As String

    ''' <summary>
    ''' The business actions run for the data input, one a line.
    ''' </summary>
    <NoSerialize> Public ReadOnly Property LogDataInput As New Text.StringBuilder

    ''' <summary>
    ''' Runs the business actions over the rows changed in the table, then the query again.
    ''' </summary>
    Public Sub AceptarCambios()
        ' The changes are read before any action runs. GetChanges returns Nothing when no row
        ' changed, and then the per-row step is skipped.
        Dim changes = DataTable?.GetChanges
        If Not String.IsNullOrEmpty(DataInputAccionDeNegocioAlPrincipio) Then EjecutarAccion(DataInputAccionDeNegocioAlPrincipio)
        If changes IsNot Nothing AndAlso Not String.IsNullOrEmpty(DataInputAccionDeNegocioParaRows) Then
            For Each row As DataRow In changes.Rows
                EjecutarAccion(AccionParaRow(row))
            Next
        End If
        If Not String.IsNullOrEmpty(DataInputAccionDeNegocioAlFinal) Then EjecutarAccion(DataInputAccionDeNegocioAlFinal)
        ' The changes are accepted only after every action has run. An exception from an action
        ' leaves them pending, and the query is not run again.
        DataTable?.AcceptChanges()
        ReejecutarConsulta()
    End Sub

    ''' <summary>
    ''' Each statement is logged before it runs, so a failing one is still in LogDataInput. A
    ''' dashboard must be set.
    ''' </summary>
    Private Sub EjecutarAccion(sql As String)
        LogDataInput.AppendLine(sql)
        Dashboard.ExecuteQuery(sql)
    End Sub

    Private Function AccionParaRow(row As DataRow) As String
        Dim sql = DataInputAccionDeNegocioParaRows
        ' Deleted rows have no current version, so their original values fill the template.
        Dim version = If(row.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)
        For Each column As DataColumn In row.Table.Columns
            ' Each column's placeholder is replaced with its serialized value. For example,
            ' "DELETE FROM t WHERE id = ValueOf(Id)" with Id 7 gets 7's serialized form. The match
            ' is case-sensitive, and placeholders that name no column stay as written.
            sql = sql.Replace($"ValueOf({column.ColumnName})", row(column, version).SydadexSerialize)
        Next
        Return sql
    End Function

    Public Sub DescartarCambios()
        DataTable?.RejectChanges()
        ' Reports DataTableActivo as changed so views bound to it reread the restored rows.
        NotifyPropertyChanged(NameOf(DataTableActivo))
    End Sub

#End Region

#Region "Copies"

    ''' <summary>
    ''' What a panel is and last ran, to be read when something goes wrong with it.
    ''' </summary>
    Public Class PanelDebug
        ''' <summary>
        ''' Reads the panel's values once, when built, so later changes to the panel do not reach
        ''' it.
        ''' </summary>
        Public Sub New(panel As DataPanel)
            Name = panel.Name
            TipoPanel = panel.TipoPanel
            Estado = panel.Estado
            SydadexSql = panel.SydadexSqlAEjecutar
            UltimoLog = panel.UltimoLog
        End Sub

        Public Property Name As String
        Public Property TipoPanel As PanelType
        Public Property Estado As PanelState
        Public Property SydadexSql As String
        Public Property UltimoLog As LogQuery
    End Class

    ''' <summary>
    ''' A copy of the panel in the same sheet, with its own Guid and name.
    ''' </summary>
    Public Function Duplicar() As DataPanel
        Dim copy As DataPanel = Me.SydadexClone
        ' A new Guid keeps the copy apart from the original. Initialize ties it to this sheet and
        ' the dashboard's catalog.
        copy.RefreshGuid()
        copy.Initialize(Sheet, Dashboard?.Catalogo)
        ' The name comes from the panel count: a sheet with 3 panels names the copy with 4. Sheet
        ' must be set.
        copy.Name = String.Format(Literals.PanelParameter, Sheet.Paneles.Count + 1)
        Sheet.Paneles.Add(copy)
        Return copy
    End Function

    ''' <summary>
    ''' Takes the query, type and options of another panel, keeping its own identity and sheet.
    ''' </summary>
    Public Sub CopyPanelProperties(other As DataPanel)
        ' Values are read from a clone of other, not from other itself.
        Dim copy As DataPanel = other.SydadexClone
        ' Every public, readable, writable, non-indexed property with a public setter is copied.
        ' Read-only ones such as Query and TextoAdvertencia are skipped.
        For Each p In GetType(DataPanel).GetProperties.Where(Function(pi) pi.CanRead AndAlso pi.CanWrite AndAlso pi.GetSetMethod IsNot Nothing AndAlso pi.GetIndexParameters.Length = 0)
            ' Identity and placement stay this panel's own.
            If p.Name = NameOf(Guid) OrElse p.Name = NameOf(Name) OrElse p.Name = NameOf(Nombre) OrElse p.Name = NameOf(Sheet) Then Continue For
            p.SetValue(Me, p.GetValue(copy))
        Next
        ' Re-initializes against this panel's own sheet and catalog, after the copied values are
        ' in place.
        Initialize(Sheet, Dashboard?.Catalogo)
    End Sub

#End Region

End Class
