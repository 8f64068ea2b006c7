' A user control that hosts a web browser and shows a map built from query results. Actualizar
' reads the panel's first indicator and its geographic dimension, turns each result row into a
' data point, gets a map address from Tuent.Request.CreateMap and navigates to it. If that fails,
' it shows the error text as a page instead. The address of the last map that was built is kept in
' a field. Copiar and the visibility handler read that field, so copying and reloading only work
' after a map has been built. Actualizar reads panelBase, so the control must come from the
' two-argument constructor.
Option Explicit On
Option Strict On
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Consultas
Imports System.IO
Imports System.Text

Namespace EditorAplicaciones
Friend Class ucTuent
    Implements IControlPanelBase
    ''' <summary>
    ''' The browser is created when the field is initialised, so it already exists when the
    ''' constructor docks it to fill the control.
    ''' </summary>
    Private WebControl As System.Windows.Forms.WebBrowser = New System.Windows.Forms.WebBrowser

    Public Event DragOverDependencia As IControlPanelBase.DragOverDependenciaEventHandler Implements IControlPanelBase.DragOverDependencia
    Public Event DropDependencia As IControlPanelBase.DropDependenciaEventHandler Implements IControlPanelBase.DropDependencia

    Public Event ErrorInesperado As IControlPanelBase.ErrorInesperadoEventHandler Implements IControlPanelBase.ErrorInesperado

    Public Event EstructuraCambiada As IControlPanelBase.EstructuraCambiadaEventHandler Implements IControlPanelBase.EstructuraCambiada

    Public Event Pintando As IControlPanelBase.PintandoEventHandler Implements IControlPanelBase.Pintando

    Public Event SeleccionCambiada As IControlPanelBase.SeleccionCambiadaEventHandler Implements IControlPanelBase.SeleccionCambiada

    ''' <summary>
    ''' Only the two-argument constructor sets this field and ucPanelBase. With the parameterless
    ''' constructor they stay Nothing.
    ''' </summary>
    Private panelBase As Panel
    Private ucPanelBase As ucPanelBase
    Private query As TareaQuery


    Public Sub New()
        Me.InitializeComponent()
        Me.WebControl.Dock = DockStyle.Fill
        Me.Controls.Add(Me.WebControl)
        ' This puts the browser above any controls that InitializeComponent added.
        Me.WebControl.BringToFront()
    End Sub

    Public Sub New(ByVal uc As ucPanelBase, ByVal pb As Panel)
        Me.New()
        Me.ucPanelBase = uc
        Me.panelBase = pb
    End Sub

    ''' <summary>
    ''' Gives back the panel properties cast to the web type, or Nothing when they are of another
    ''' type.
    ''' </summary>
    Private Function PropiedadesWeb() As PropiedadesGraficos.PropiedadesWeb

        If TypeOf ucPanelBase.PropiedadesPanelBase Is PropiedadesGraficos.PropiedadesWeb Then

            Return DirectCast(ucPanelBase.PropiedadesPanelBase, PropiedadesGraficos.PropiedadesWeb)

        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' The address of the last map that was built. It is Nothing when the current data produced no
    ''' map.
    ''' </summary>
    Private uri As Uri = Nothing

    Public Sub Actualizar(ByVal q As TareaQuery) Implements IControlPanelBase.Actualizar
        ' The browser is hidden and blanked first, so the old map never shows while a new one is
        ' built or when the inputs are missing.
        WebControl.Visible = False
        WebControl.Navigate("about:blank")
        Me.query = q

        Dim Indicador = Me.panelBase.PrimerIndicador()
        Dim Dimension = Me.panelBase.DimensionGeografica()

        ' This is cleared so Copiar and the reload on show never use the previous map if this
        ' update fails.
        Me.uri = Nothing

        If Dimension IsNot Nothing AndAlso Indicador IsNot Nothing Then
            Try
                ' Each row gives its bi_id_geografico column as an Integer and the indicator
                ' column as a Double. For example, a row with id 28 and value 3.5 becomes
                ' DataPoint(28, 3.5). A value that cannot be converted throws, and the Catch below
                ' handles it.
                Dim data() As Tuent.DataPoint = (From r In q.DataTable.Rows.Cast(Of DataRow)() Select New Tuent.DataPoint(
                                                 CType(r("bi_id_geografico"), Integer),
                                                 CType(r(Indicador.CampoAlias()), Double))).ToArray()
                uri = Tuent.Request.CreateMap(data)
                WebControl.Navigate(uri)
            Catch ex As Exception
                ' The exception message becomes the body of a one-paragraph HTML page, which is
                ' loaded from memory.
                Dim htmlError As String = String.Format("<html><body><p>{0}</p></body></html>", ex.Message)
                WebControl.DocumentStream = New MemoryStream(Encoding.Default.GetBytes(htmlError))
            End Try
            ' The browser is shown after both success and error, so the error page is visible too.
            WebControl.Visible = True
        Else
            WebControl.Visible = False
        End If
    End Sub

    Public Event BeginDragDependencia As IControlPanelBase.BeginDragDependenciaEventHandler Implements IControlPanelBase.BeginDragDependencia

    Public ReadOnly Property ClausulaWhere(ByVal deps As System.Collections.Generic.IEnumerable(Of BI.Aplicaciones.Dependencia)) As System.Collections.Generic.IEnumerable(Of BI.Consultas.FiltroEntrada)
        Get
            ' This passes the request on to the current query. It gives back Nothing until
            ' Actualizar has run.
            If query IsNot Nothing Then Return Me.query.ClausulaWhereSeleccion(deps)
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property ControlVinculable() As System.Windows.Forms.Control Implements IControlPanelBase.ControlVinculable
        Get
            Return WebControl
        End Get
    End Property

    Public Sub Copiar() Implements IControlPanelBase.Copiar
        If Me.uri IsNot Nothing Then
            My.Computer.Clipboard.SetText(Me.uri.AbsoluteUri)
            Comun.Box.MensajeInfo("Dirección web del mapa copiada en el portapapeles.")
        Else
            Comun.Box.MensajeInfo("Función no disponible.")
        End If
    End Sub

    Private Sub ucTuent_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Hiding blanks the browser; showing again reloads the last map, if there is one.
        If WebControl IsNot Nothing AndAlso Not Me.IsDisposed AndAlso Not WebControl.IsDisposed Then
            If Not Me.Visible Then
                WebControl.Navigate("about:blank")
            ElseIf Me.uri IsNot Nothing Then
                WebControl.Navigate(Me.uri)
            End If
        End If
    End Sub
End Class
End Namespace
