Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Consultas
Imports Sydadex.UI.Comun
Imports Sydadex.UI.PropiedadesGraficos

Namespace EditorAplicaciones
''' <summary>
''' Marco de un panel de informe: crea el control de su tipo de presentación (tabla, gráfico, medidor...),
''' le pasa la consulta ejecutada con los filtros de sus paneles de origen y atiende sus eventos
''' (<see cref="IControlPanelBase"/>): cambios de estructura y selección, errores y el arrastre de dependencias.
''' </summary>
Friend Class ucPanelBase
    Inherits UserControl

    Public ReadOnly Property PanelBase As Panel
    Public ReadOnly Property ucInforme As ucInforme
    Public ReadOnly Property Workspace As ucWorkspace
    Public ReadOnly Property PropiedadesPanelBase As PropiedadesPanelBase
    Friend ReadOnly Property Acciones As AutoAcciones
    Public ReadOnly Property AccionesEjecutadas As New List(Of TareaAccion)
    Public Property Query As TareaQuery
    Public Property EjecutadoOK As Boolean
    Private _Desactualizada As Boolean = True
    Private _VerEstructura As Boolean
    Private WithEvents ControlPanel As IControlPanelBase
    Private Estructura As ucPanelEstructura
    Friend ToolStripFiltros As ucToolStripFiltros
    Private ToolStripAdHocs As ucToolStripAdHocs
    Private WithEvents DataInputStrip As ucDataInputStrip

    Public Sub New(ByVal miWorkspace As ucWorkspace, ByVal miPanel As Panel)
        If miPanel Is Nothing Then Throw New ArgumentNullException("miPanel")
        _Workspace = miWorkspace
        _ucInforme = miWorkspace.ucInforme
        _PanelBase = miPanel
        _Acciones = New AutoAcciones(Me, miPanel)
        Dock = DockStyle.Fill
        MontarControl()
        ' The panel shows its data (or why it has none) from the start.
        ActualizarQuery()
        ToolStripFiltros = New ucToolStripFiltros(Me)
        Controls.Add(ToolStripFiltros)
        ToolStripFiltros.Actualizar()
        DataInputStrip = New ucDataInputStrip(Me)
        Controls.Add(DataInputStrip)
        CrearToolStripAdhoc()
        AddHandler miPanel.ConsultaCambiada, AddressOf PanelBase_ConsultaCambiada
        AddHandler miPanel.PlantillaCambiada, AddressOf PanelBase_PlantillaCambiada
    End Sub

    ''' <summary>El control del tipo de presentación del panel, con el formato del panel.</summary>
    Private Sub MontarControl()
        _PropiedadesPanelBase = VinculadorPropiedades.CreaPropiedadesPanelBase(PanelBase.TipoPresentacion, PanelBase.Propiedades)
        ControlPanel = CrearControl()
        If ControlPanelBase IsNot Nothing Then
            ControlPanelBase.Dock = DockStyle.Fill
            Controls.Add(ControlPanelBase)
            ControlPanelBase.BringToFront()
            If PropiedadesPanelBase IsNot Nothing Then PropiedadesPanelBase.VincularA(ControlPanel.ControlVinculable)
        End If
    End Sub

    ''' <summary>Los filtros de la consulta del panel han cambiado: sus datos y los de los paneles que dependen de él se vuelven a leer.</summary>
    Private Sub PanelBase_ConsultaCambiada(ByVal sender As Object, ByVal e As EventArgs)
        EstructuraCambiada(Me)
    End Sub

    ''' <summary>El panel ha tomado el formato (y el tipo de presentación) de una plantilla: su control se vuelve a montar con los mismos datos.</summary>
    Private Sub PanelBase_PlantillaCambiada(ByVal sender As Object, ByVal e As EventArgs)
        If ControlPanelBase IsNot Nothing Then
            Controls.Remove(ControlPanelBase)
            ControlPanelBase.Dispose()
        End If
        MontarControl()
        If ControlPanel IsNot Nothing AndAlso Query IsNot Nothing Then ControlPanel.Actualizar(Query)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            RemoveHandler PanelBase.ConsultaCambiada, AddressOf PanelBase_ConsultaCambiada
            RemoveHandler PanelBase.PlantillaCambiada, AddressOf PanelBase_PlantillaCambiada
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Function CrearControl() As IControlPanelBase
        Select Case PanelBase.TipoPresentacion
            Case TiposPresentacion.Tabla
                Return New ucDataGrid(PanelBase)
            Case TiposPresentacion.Grafico
                Return New ucGrafico(PanelBase)
            Case TiposPresentacion.Medidor
                Return New ucMedidor(ucInforme, PanelBase)
            Case TiposPresentacion.Imagen
                Return New ucImagen(ucInforme, PanelBase)
            Case TiposPresentacion.Arbol
                Return New ucArbol(PanelBase)
            Case TiposPresentacion.Formulario
                Return New ucForm(ucInforme, PanelBase)
            Case TiposPresentacion.Mapa, TiposPresentacion.Web
                Return New ucTuent(Me, PanelBase)
            Case Else
                Return Nothing
        End Select
    End Function

    Public ReadOnly Property ControlPanelBase As Control
        Get
            Return CType(ControlPanel, Control)
        End Get
    End Property

    ''' <summary>Los datos de la última ejecución.</summary>
    Public Function Tabla() As DataTable
        If Query Is Nothing Then Return Nothing
        Return Query.DataTable
    End Function

    ''' <summary>La barra de informes ad hoc del panel está mientras el panel tiene alguno.</summary>
    Public Sub CrearToolStripAdhoc()
        If PanelBase.InformesAdHoc.Count = 0 Then
            If ToolStripAdHocs IsNot Nothing Then Controls.Remove(ToolStripAdHocs)
            ToolStripAdHocs = Nothing
        ElseIf ToolStripAdHocs Is Nothing Then
            ToolStripAdHocs = New ucToolStripAdHocs(Me)
            Controls.Add(ToolStripAdHocs)
        End If
    End Sub

    ''' <summary>Muestra la estructura de la consulta (columnas, filtros, ordenaciones) en lugar de los datos.</summary>
    Public Property VerEstructura As Boolean
        Get
            Return _VerEstructura
        End Get
        Set(ByVal value As Boolean)
            _VerEstructura = value
            If value AndAlso Estructura Is Nothing Then
                Estructura = New ucPanelEstructura(PanelBase) With {.Dock = DockStyle.Fill}
                Controls.Add(Estructura)
            End If
            If Estructura IsNot Nothing Then Estructura.Visible = value
            If value Then Estructura.BringToFront() Else If ControlPanelBase IsNot Nothing Then ControlPanelBase.BringToFront()
        End Set
    End Property

    Public Function EstaQueryDesactualizada() As Boolean
        Return _Desactualizada
    End Function

    Public Sub DesactualizarQuery()
        _Desactualizada = True
    End Sub

    ''' <summary>Marca como pendientes los paneles que dependen de éste (y los suyos).</summary>
    Public Sub DesactualizarHijos()
        For Each d As Dependencia In PanelBase.Informe.Dependencias
            If d.Origen Is PanelBase AndAlso d.Destino IsNot Nothing Then
                Dim hijo = Workspace.BuscarUcPanelBase(d.Destino)
                If hijo IsNot Nothing AndAlso Not hijo.EstaQueryDesactualizada Then
                    hijo.DesactualizarQuery()
                    hijo.DesactualizarHijos()
                End If
            End If
        Next
    End Sub

    Public Function Autoactualizar() As Boolean
        Return _Desactualizada AndAlso PanelBase.Informe.ActualizarAutomaticamente
    End Function

    Public Function EsVisible() As Boolean
        Return Visible
    End Function

    Private Function DependenciasDeOrigen() As IEnumerable(Of Dependencia)
        Return PanelBase.Informe.Dependencias.Where(Function(d) d.Destino Is PanelBase AndAlso d.Origen IsNot Nothing).ToList
    End Function

    ''' <summary>Los paneles de origen (sus dependencias) ya tienen datos.</summary>
    Public Function PanelesOrigenActualizados() As Boolean
        For Each d In DependenciasDeOrigen()
            Dim origen = Workspace.BuscarUcPanelBase(d.Origen)
            If origen IsNot Nothing AndAlso (origen.EstaQueryDesactualizada OrElse origen.Query Is Nothing) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Ejecuta la consulta del panel con la selección de sus paneles de origen y se la pasa al control.</summary>
    Public Sub ActualizarQuery()
        If ControlPanel Is Nothing OrElse PanelBase.ConsultaPrincipal Is Nothing Then Return
        Dim filtros As New List(Of FiltroEntrada)
        For Each d In DependenciasDeOrigen()
            Dim origen = Workspace.BuscarUcPanelBase(d.Origen)
            If origen IsNot Nothing AndAlso origen.Query IsNot Nothing Then filtros.AddRange(origen.Query.ClausulaWhereSeleccion({d}))
        Next
        Cursor = Cursors.WaitCursor
        Try
            Query = PanelBase.ConsultaPrincipal.NuevaTareaQuery(filtros)
            Query.Ejecutar(Nothing)
            EjecutadoOK = Query.Excepcion Is Nothing
            _Desactualizada = False
            ' A failed query is handed on too: the panel shows why it has no data.
            ControlPanel.Actualizar(Query)
        Finally
            Cursor = Cursors.Default
        End Try
        DesactualizarHijos()
        ucInforme.ActualizarQueriesPendientes()
    End Sub

    ''' <summary>Tras guardar los datos introducidos en el panel se vuelven a leer.</summary>
    Private Sub DataInputStrip_CambiosGuardados(ByVal sender As Object) Handles DataInputStrip.CambiosGuardados
        DesactualizarQuery()
        DesactualizarHijos()
        ActualizarQuery()
    End Sub

    Public Sub EstructuraCambiada(ByVal sender As Object) Handles ControlPanel.EstructuraCambiada
        DesactualizarQuery()
        DesactualizarHijos()
        ToolStripFiltros.Actualizar()
        If PanelBase.Informe.ActualizarAutomaticamente Then ucInforme.ActualizarQueriesPendientes()
    End Sub

    Private Sub ControlPanel_SeleccionCambiada(ByVal sender As Object) Handles ControlPanel.SeleccionCambiada
        DesactualizarHijos()
        ucInforme.ActualizarQueriesPendientes()
    End Sub

    Private Sub ControlPanel_Pintando(ByVal sender As Object) Handles ControlPanel.Pintando
        If ucInforme.VerDependencias Then ucInforme.PendienteDibujarDependencias = True
    End Sub

    Private Sub ControlPanel_ErrorInesperado(ByVal sender As Object, ByVal e As Exception) Handles ControlPanel.ErrorInesperado
        FrmExcepcion.Mostrar(PanelBase.Repo, e)
    End Sub

    ''' <summary>Mientras el informe muestra sus dependencias, empieza a arrastrar una nueva desde este panel (el punto, en porcentaje del panel).</summary>
    Friend Sub ucPanelBase_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ControlPanel.BeginDragDependencia
        If Not PanelBase.Informe.VerDependencias Then Return
        Dim d As Dependencia = PanelBase.Informe.Dependencias.NuevaDependencia
        d.Origen = PanelBase
        Dim p = PointToClient(CType(sender, Control).PointToScreen(e.Location))
        d.X0 = CInt(p.X * 100 / Math.Max(1, Width))
        d.Y0 = CInt(p.Y * 100 / Math.Max(1, Height))
        DoDragDrop(d, DragDropEffects.Link)
    End Sub

    Private Sub ControlPanel_DragOverDependencia(ByVal sender As Object, ByVal e As DragEventArgs) Handles ControlPanel.DragOverDependencia
        e.Effect = DragDropEffects.Link
    End Sub

    Private Sub ControlPanel_DropDependencia(ByVal sender As Object, ByVal e As DragEventArgs) Handles ControlPanel.DropDependencia
        Dim d = CType(e.Data.GetData(GetType(Dependencia)), Dependencia)
        If d Is Nothing OrElse d.Origen Is PanelBase Then Return
        d.Destino = PanelBase
        Dim p = PointToClient(New Point(e.X, e.Y))
        d.X1 = CInt(p.X * 100 / Math.Max(1, Width))
        d.Y1 = CInt(p.Y * 100 / Math.Max(1, Height))
        DesactualizarQuery()
        ucInforme.PendienteDibujarDependencias = True
    End Sub
End Class
End Namespace
