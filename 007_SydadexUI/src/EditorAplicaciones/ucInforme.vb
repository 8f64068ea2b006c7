' Hosts the editor view of one report: a workspace of panel controls filling this control, the
' reruns of their queries, and arrows for panel dependencies drawn over all of it. Query refresh
' starts in ActualizarInforme, which first asks for values of parameterized filters and then
' reruns out-of-date panel queries, visible panels first. Timer t drives arrow drawing:
' VerDependencias starts or stops it, and PendienteDibujarDependencias switches its interval
' between a fast and an idle rate. CerrarInforme undoes the event subscriptions made in the
' constructor.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Core
Imports Sydadex.BI.XtraBI
Imports Sydadex.Framework
Imports Sydadex.UI.Comun
Imports Sydadex.UI.PropiedadesGraficos
Namespace EditorAplicaciones
<AttMetaClase(TiposBase.Informe)> _
Friend Class ucInforme
    Inherits UserControl
    Public Event MostrarFormato As EventHandler(Of SydadexEmptyEventArgs)
    Sub New(ByVal miInforme As Sydadex.BI.Aplicaciones.Informe)
        ' El Diseñador de Windows Forms requiere esta llamada.
        Me.Dock = DockStyle.Fill
        ' Informe has to be assigned first, because the VerDependencias setter writes through to
        ' it, stops the timer and repaints.
        Me.Informe = miInforme
        Me.VerDependencias = False
        frmPropiedades.Dock = DockStyle.Fill
        InitializeComponent()
        Me.Dependencias = Me.Informe.Dependencias
        Me.WorkSpace = New ucWorkspace(Me)
        Me.Controls.Add(Me.WorkSpace)

        WorkSpace.BringToFront()
        ' Clearing RecienCreado is what lets GuardarTamanos save this workspace's panel sizes
        ' later.
        WorkSpace.RecienCreado = False
        ' The handler is attached only when the UI is a UIInforme, and CerrarInforme removes it
        ' under the same test.
        If TypeOf Informe.UI Is Sydadex.UI.Aplicaciones.UIInforme Then AddHandler CType(Informe.UI, Sydadex.UI.Aplicaciones.UIInforme).PanelesCambiados, AddressOf PanelesCambiados
    End Sub

    Public Sub MostrarPanelFormato()
        RaiseEvent MostrarFormato(Me, SydadexEmptyEventArgs.Empty)
        frmPropiedades.Validate()
    End Sub

    Public Sub GuardarTamanos()
        If WorkSpace IsNot Nothing AndAlso Not WorkSpace.RecienCreado Then
            WorkSpace.GuardarTamanos()
        End If
    End Sub

    Public ListaActualizando As New Generic.Queue(Of String)
    Public WithEvents Informe As Sydadex.BI.Aplicaciones.Informe
    Public Event RendererChanged As EventHandler
    Dim _renderer As Windows.Forms.ToolStripProfessionalRenderer
    Public Property Renderer() As ToolStripProfessionalRenderer
        Get
            Return _renderer
        End Get
        Set(ByVal value As ToolStripProfessionalRenderer)
            _renderer = value
            RaiseEvent RendererChanged(Me, Nothing)

        End Set
    End Property
    Private WithEvents Dependencias As Sydadex.BI.Aplicaciones.Dependencias
    Private WithEvents t As New Timer

    ''' <summary>Una dependencia se ha creado, cambiado o eliminado: sus flechas se vuelven a dibujar.</summary>
    Private Sub Dependencias_DependenciasCambiadas(ByVal sender As Object, ByVal e As EventArgs) Handles Dependencias.DependenciasCambiadas
        Me.PendienteDibujarDependencias = True
    End Sub

    ''' <summary>
    ''' Fires every 500 ms while a redraw is pending and every 100 s otherwise. Once the control has
    ''' no parent form, the timer stops until VerDependencias is turned on again.
    ''' </summary>
    Public Sub Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles t.Tick
        If Me.ParentForm Is Nothing Then
            t.Stop()
            Exit Sub
        End If
        If Me.PendienteDibujarDependencias Then
            Me.Refresh()
            PendienteDibujarDependencias = False
        End If
        DibujarLineas()
        ' DibujarLineas calls Refresh, and Refresh raises Paint synchronously, which sets the flag
        ' again. Clearing it here puts the timer back on the idle interval so it does not keep
        ' redrawing every 500 ms.
        PendienteDibujarDependencias = False
    End Sub
    Private _PendienteDibujarDependencias As Boolean
    ''' <summary>
    ''' Arrows are drawn straight onto the window outside of painting, so any repaint erases them.
    ''' Marking a redraw as pending brings them back on the next fast tick.
    ''' </summary>
    Private Sub ucAplicacionInforme_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        PendienteDibujarDependencias = True
    End Sub

    ''' <summary>
    ''' Repaints first to erase the old arrows, then draws one arrow for each dependency whose two
    ''' panels are visible in the workspace and have a control.
    ''' </summary>
    Public Sub DibujarLineas()
        If VerDependencias Then
            Me.Refresh()
            For Each d As Sydadex.BI.Aplicaciones.Dependencia In Me.Informe.Dependencias
                Dim PanelPadre As Sydadex.BI.Aplicaciones.Panel = d.Origen
                Dim Panelhijo As Sydadex.BI.Aplicaciones.Panel = d.Destino
                If WorkSpace.EsPanelVisible(PanelPadre) And WorkSpace.EsPanelVisible(Panelhijo) Then
                    Dim ucPB0 As ucPanelBase = WorkSpace.BuscarUcPanelBase(PanelPadre)
                    Dim ucPB1 As ucPanelBase = WorkSpace.BuscarUcPanelBase(Panelhijo)

                    If ucPB0 IsNot Nothing And ucPB1 IsNot Nothing Then
                        ' The model panels take their on-screen sizes so that the percentage
                        ' anchors below match what is shown.
                        PanelPadre.Size = ucPB0.Size
                        Panelhijo.Size = ucPB1.Size
                        ' X0 and Y0 are percentages of the origin panel's size. For example, X0 =
                        ' 50 on a panel 200 wide gives x = 100, which is then rounded to Integer
                        ' and converted to screen coordinates.
                        Dim p1 As Point = New Point(d.X0 * PanelPadre.Size.Width / 100F, d.Y0 * PanelPadre.Size.Height / 100F)
                        p1 = ucPB0.PointToScreen(p1)
                        Dim p2 As Point = New Point(d.X1 * Panelhijo.Size.Width / 100F, d.Y1 * Panelhijo.Size.Height / 100)
                        p2 = ucPB1.PointToScreen(p2)
                        DibujarLineaEn(Me, p1, p2, d)
                    End If
                End If

            Next
        End If
    End Sub
    ''' <summary>
    ''' Black means SoloHastaDestino and red means it is not set. A dashed line marks
    ''' SoloSiOrigenVisible. The arrowhead sits at p2, the destination end.
    ''' </summary>
    Public Sub DibujarLineaEn(ByVal c As Control, ByVal p1 As Point, ByVal p2 As Point, ByVal d As Dependencia)
        Dim cColor As System.Drawing.Color
        If d.SoloHastaDestino Then
            cColor = Color.Black
        Else
            cColor = Color.Red
        End If

        Dim pen As New System.Drawing.Pen(cColor, 2)
        Dim cap As New System.Drawing.Drawing2D.AdjustableArrowCap(5, 10)
        pen.CustomEndCap = cap
        cap.Dispose()
        If d.SoloSiOrigenVisible Then
            pen.DashPattern = New Single() {5, 2.5}
        End If
        ' Drawing goes straight to the control's window handle, so the line lasts only until that
        ' control repaints.
        Dim g As Graphics = Graphics.FromHwnd(c.Handle) 'Create a canvas using the Graphic Device Interface (GDI)

        g.DrawLine(pen, c.PointToClient(p1), c.PointToClient(p2))
        g.Dispose()
        pen.Dispose()
        ' The same screen-space segment is drawn on every nested control, each in its own client
        ' coordinates.
        For Each subCont As Control In c.Controls
            DibujarLineaEn(subCont, p1, p2, d)
        Next

    End Sub

    Public Sub ActualizarQueriesPendientes()
        If WorkSpace IsNot Nothing Then
            ' Only auto-refreshing panels whose source panels are already updated are rerun.
            ' OrderByDescending on a Boolean puts visible panels (True) before hidden ones.
            Dim ListaPadres As List(Of ucPanelBase) = (From pb As ucPanelBase In WorkSpace.ucPanelesBase Where pb.Autoactualizar() And pb.PanelesOrigenActualizados()).OrderByDescending(Function(pb) pb.EsVisible()).ToList()
            ListaPadres.ForEach(Sub(pb) pb.ActualizarQuery())
        End If
    End Sub
    Friend FiltrosActualizados As New List(Of Sydadex.BI.Consultas.FiltroConsulta)
    ''' <summary>
    ''' Copies Texto and Activo from the first non-deleted remembered filter with the same parameter
    ''' name, then remembers fc too. With no match the function ends without Return and so yields
    ''' False.
    ''' </summary>
    Public Function ActualizarFiltro(fc As FiltroConsulta) As Boolean
        For Each fAct As FiltroConsulta In Me.FiltrosActualizados
            If Not fAct.HaSidoBorrado AndAlso fAct.NombreParametro = fc.NombreParametro Then
                fc.Texto = fAct.Texto
                fc.Activo = fAct.Activo
                FiltrosActualizados.Add(fc)
                Return True
            End If
        Next

    End Function
    ''' <summary>
    ''' Gathers the parameterized filters of every panel's main query and remembers the panels that
    ''' own them. Filters not yet in FiltrosActualizados are added before the user is asked.
    ''' </summary>
    Public Sub PreguntarFiltrosDinamicos()
        Dim fc As New List(Of FiltroConsulta)
        Dim upb As New List(Of ucPanelBase)
        If WorkSpace IsNot Nothing Then
            For Each upanelBase As ucPanelBase In WorkSpace.ucPanelesBase
                Dim panelBase As Sydadex.BI.Aplicaciones.Panel = upanelBase.PanelBase
                If panelBase.ConsultaPrincipal.TieneFiltrosConParametros Then
                    fc.AddRange(panelBase.ConsultaPrincipal.FiltrosConParametros)
                    upb.Add(upanelBase)
                End If
            Next
            If fc.Count Then
                For Each f As FiltroConsulta In fc
                    If Not Me.FiltrosActualizados.Contains(f) Then
                        Me.FiltrosActualizados.Add(f)
                    End If
                Next

                ' If the answers changed anything, each owning panel marks its child panels and
                ' then its own query as out of date.
                Dim cambiaronFiltros As Boolean = Seleccionador.PreguntarFiltrosDinamicos(fc)
                If cambiaronFiltros Then
                    For Each uPanel As ucPanelBase In upb
                        uPanel.DesactualizarHijos()
                        uPanel.DesactualizarQuery()
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filter answers can make panels stale, so they are asked for first. Panels shown in structure
    ''' view are skipped.
    ''' </summary>
    Public Sub ActualizarInforme()
        PreguntarFiltrosDinamicos()
        Dim lUcActualizar As List(Of ucPanelBase) = (From panel As ucPanelBase In Me.WorkSpace.ucPanelesBase _
                                         Where panel.EstaQueryDesactualizada() And Not panel.VerEstructura _
                                         Order By panel.EsVisible Descending).ToList
        ' With nothing stale, this becomes a full reload: every panel leaves structure view and is
        ' marked stale, then the auto-refreshing ones whose sources are ready are rerun.
        If lUcActualizar.Count() = 0 Then
            For Each ucP As ucPanelBase In WorkSpace.ucPanelesBase
                If ucP.VerEstructura Then
                    ucP.VerEstructura = False
                End If
                ucP.DesactualizarQuery()
            Next
            ActualizarQueriesPendientes()
        Else
            lUcActualizar.ForEach(Sub(pb) pb.ActualizarQuery())
        End If
    End Sub
    ''' <summary>
    ''' Stored on the report itself. Turning it on schedules a redraw on the fast interval.
    ''' </summary>
    Public Property VerDependencias As Boolean
        Get
            Return Informe.VerDependencias
        End Get
        Set(ByVal value As Boolean)
            Informe.VerDependencias = value
            If value Then
                t.Start()
                Me.PendienteDibujarDependencias = True
            Else
                ' The repaint after stopping wipes the arrows already drawn.
                t.Stop()
                Me.Refresh()
            End If
        End Set
    End Property
    Public Property PendienteDibujarDependencias() As Boolean
        Get
            Return _PendienteDibujarDependencias
        End Get
        Set(ByVal value As Boolean)
            _PendienteDibujarDependencias = value
            If value Then
                t.Interval = 500
            Else

                ' Idle interval of 100 s: Tick still calls DibujarLineas at this slow rate.
                t.Interval = 100000
            End If
        End Set
    End Property

    ''' <summary>
    ''' Caches one PropiedadesPanelBase per Plantilla object, so VinculadorPropiedades builds each
    ''' template's properties only once.
    ''' </summary>
    Public DicPlantillas As New Collections.Specialized.HybridDictionary
    Function BuscaPropiedadesPanelBase(ByVal p As Sydadex.BI.Recursos.Plantilla) As PropiedadesPanelBase

        If Not DicPlantillas.Contains(p) Then
            DicPlantillas.Add(p, VinculadorPropiedades.CreaPropiedadesPanelBase(p.TipoPresentacion, p.Propiedades))
        End If
        Return DicPlantillas(p)
    End Function
    Public Sub CerrarInforme()
        ' Clearing the WithEvents field detaches DependenciasCambiadas, so dependency changes stop
        ' scheduling redraws.
        Me.Dependencias = Nothing
        If TypeOf Informe.UI Is Sydadex.UI.Aplicaciones.UIInforme Then RemoveHandler CType(Informe.UI, Sydadex.UI.Aplicaciones.UIInforme).PanelesCambiados, AddressOf PanelesCambiados
    End Sub

    ''' <summary>A panel was inserted or deleted in the report: the workspace lays its panels out again.</summary>
    Private Sub PanelesCambiados(ByVal sender As Object, ByVal e As EventArgs)
        WorkSpace.RecrearPaneles()
    End Sub

    Private Sub ucInforme_ParentChanged(sender As Object, e As EventArgs) Handles Me.ParentChanged
        ' Once the control is placed in a parent, queries that are ready to run automatically are
        ' brought up to date.
        Me.ActualizarQueriesPendientes()
    End Sub
End Class
End Namespace
