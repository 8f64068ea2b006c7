Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Recursos
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Aplicaciones
Imports Sydadex.UI.Repositorio
Imports Sydadex.UI.Analysis

Namespace EditorAplicaciones
''' <summary>
''' Vista aplicación genérica
''' </summary>
''' <remarks></remarks>
<AttMetaClase(TiposBase.Aplicacion)> _
Public Class ucAplicacion
    Inherits UserControl
    Implements Vision

    ''' <summary>
    ''' Evento de título cambiado
    ''' </summary>
    ''' <remarks></remarks>
    Public Event TituloCambiado As EventHandler(Of SydadexEmptyEventArgs) Implements Vision.TituloCambiado
    ''' <summary>
    ''' Evento de servidor cambiado
    ''' </summary>
    ''' <remarks></remarks>
    Public Event ServidorCambiado As EventHandler(Of SydadexEmptyEventArgs) Implements Vision.ServidorCambiado

    ''' <summary>
    ''' Workspace de informes
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents WorkspaceInformes As New WorkspaceInformes
    ''' <summary>
    ''' Diccionario de informes abiertos
    ''' </summary>
    ''' <remarks></remarks>
    Private DicInformes As New Dictionary(Of Informe, ucInforme)
    ''' <summary>
    ''' Acciones
    ''' </summary>
    ''' <remarks></remarks>
    Friend Acciones As AutoAcciones
    ''' <summary>
    ''' Constructor del user control
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        Me.InitializeComponent()
        Me.Dock = DockStyle.Fill

        Me.Acciones = New AutoAcciones(Me)
        ' These strings are only labels. The F9 and F5 keys are handled in KeyUp.
        Me.Acciones.Item("VerDependencias").Icono32 = recRibbon.VerDependencias24
        Me.Acciones.Item("VerDependencias").ShortcutKeyDisplayString = "F9"

        Me.Acciones.Item(AddressOf ActualizarInforme).Icono32 = recRibbon.refresh32
        Me.Acciones.Item(AddressOf ActualizarInforme).ShortcutKeyDisplayString = "F5"

        ' Running the setter with Nothing disables the report workspace and raises the server and
        ' title events, so the host starts in a consistent empty state.
        Me.Aplicacion = Nothing
    End Sub

#Region "Control del informe"

    ''' <summary>
    ''' user control del informe actual
    ''' </summary>
    ''' <remarks></remarks>
    Friend WithEvents ucInforme As ucInforme

    ''' <summary>
    ''' Área de trabajo de informes
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents _InformeActivo As Informe
    Public Property InformeActivo() As Informe
        Get
            Return Me._InformeActivo
        End Get
        Set(ByVal value As Informe)
            ' Assigning the report already active returns at once, so no reload, control swap or
            ' title event happens.
            If value Is Me.InformeActivo Then Exit Property

            Me._InformeActivo = value

            If Me.InformeActivo IsNot Nothing Then
                Dim Catalogo As Catalogo = Me.InformeActivo.CatalogoEfectivo
                If Catalogo Is Nothing Then
                    Comun.Box.MensajeCritico("¡Este informe no tiene ningún catálogo predeterminado!")
                Else
                    ' For a cube catalog with no cube loaded, a reload is tried first. The
                    ' calculation form runs only if the reload still leaves the cube empty.
                    If Catalogo.EsCubo And Catalogo.Cubo Is Nothing Then
                        Catalogo.TratarRecargarCubo()
                        If Catalogo.Cubo Is Nothing Then
                            Dim FrmCalcularCubo As New FrmCalcularCubo(Catalogo)
                            FrmCalcularCubo.Ejecutar()
                        End If
                    End If
                End If
                ' The workspace catalog is set even when the report has no catalog, which leaves
                ' the workspace with Nothing.
                Me.WorkspaceInformes.Catalogo = Catalogo

                'Depende eliminados
                Me.InformeActivo.Dependencias.EliminarObsoletas()

                ' Controls are cached per report, so switching back to a report keeps its control,
                ' filters and properties form instead of building them again.
                If Me.DicInformes.ContainsKey(Me.InformeActivo) Then
                    Me.ucInforme = Me.DicInformes.Item(Me.InformeActivo)
                Else
                    'leemos a lo gordo
                    Dim catalogos = Me.InformeActivo.CatalogosNecesarios
                    ' Every catalog the report needs, with its objects, relations and table
                    ' fields, is loaded before the report control is built.
                    For Each Cat In catalogos
                        Cat.Objetos.LeeDescendientes()
                        Cat.Relaciones.LeeDescendientes()
                        For Each tab As BI.Catalogos.Tabla In Cat.Tablas
                            tab.Campos.LeeDescendientes()
                        Next
                    Next

                    For Each pan In Me.InformeActivo.PanelesBase.ToArray
                        pan.LeeDescendientes()
                    Next
                    Me.InformeActivo.Dependencias.LeeDescendientes()

                    ' The key is checked again after the loads. If the report is already cached,
                    ' the existing control is reused, because Dictionary.Add throws on a duplicate
                    ' key.
                    If Not Me.DicInformes.ContainsKey(Me.InformeActivo) Then
                        Me.ucInforme = New ucInforme(Me.InformeActivo)
                        ' Dynamic filters are asked for only when the control is first created,
                        ' not each time the report is reactivated.
                        Me.ucInforme.PreguntarFiltrosDinamicos()
                        ' This handler is attached once per cached report and removed in
                        ' AntesDeEliminarInforme.
                        AddHandler Me.InformeActivo.AntesDeEliminarElemento, AddressOf AntesDeEliminarInforme
                        Me.DicInformes.Add(Me.InformeActivo, Me.ucInforme)
                    Else
                        Me.ucInforme = Me.DicInformes.Item(Me.InformeActivo)
                    End If
                End If
                ' The view holds only one report control at a time.
                Me.Controls.Clear()
                Me.Controls.Add(Me.ucInforme)
                With Me.WorkspaceInformes.PageFormatos
                    'DesvincularFormatos
                    If .Controls.Count = 1 Then CType(.Controls.Item(0), FrmPropiedades).SelectedObject = Nothing
                    .Controls.Clear()
                    .Controls.Add(Me.ucInforme.frmPropiedades)
                End With

                ' Writing False and then the saved value leaves the value as it was, which is no
                ' change to save (Repo.TieneCambios).
                Dim act = Me.InformeActivo.ActualizarAutomaticamente
                Me.ucInforme.Informe.ActualizarAutomaticamente = False
                Me.ucInforme.Informe.ActualizarAutomaticamente = act
                If act Then Me.ucInforme.ActualizarQueriesPendientes()

                ' The report stays open and displayed. Missing catalog access only produces a
                ' warning.
                If Me.InformeActivo.CatalogoEfectivo Is Nothing OrElse Not Me.InformeActivo.CatalogoEfectivo.AccesoPermitido Then
                    Comun.Box.MensajeCritico("No tiene acceso al catálogo de este informe. Consulte con el administrador del sistema.")
                End If
            Else
                ' With no report, both the view and the properties page are emptied.
                Me.Controls.Clear()
                Me.WorkspaceInformes.PageFormatos.Controls.Clear()
                Me.ucInforme = Nothing
            End If
            ' The title event is raised on every real change, including a change to Nothing.
            Me.ActualizarTitulo()

            ' This runs for any non-null control, whether or not automatic update is on.
            If Me.ucInforme IsNot Nothing Then Me.ucInforme.ActualizarQueriesPendientes()
        End Set
    End Property

    ''' <summary>
    ''' Cuando el workspace de informes lanza este evento, significa que el usuario
    ''' ha escogido un informe
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub WorkspaceInformes_InformeActivoCambiado(ByVal sender As Object, ByVal e As SydadexInformeEventArgs) Handles WorkspaceInformes.InformeActivoCambiado
        Me.InformeActivo = e.Informe
    End Sub

#End Region

#Region "Control de Aplicación"

    ''' <summary>
    ''' Aplicación a la que está vinculado este projectcontrol
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents _Aplicacion As Aplicacion
    Public Property Aplicacion As Aplicacion
        Get
            Return Me._Aplicacion
        End Get
        Set(ByVal VALUE As Aplicacion)
            ' Order matters here. Clearing the active report before AbrirInformePredeterminado
            ' means a newly assigned application always opens its default report. Controls already
            ' cached in DicInformes are kept.
            Me._Aplicacion = VALUE
            ' The report workspace can be used only while an application is assigned.
            Me.WorkspaceInformes.Enabled = VALUE IsNot Nothing
            Me.WorkspaceInformes.Aplicacion = VALUE
            Me.InformeActivo = Nothing
            Me.ActualizarStatusServidor()

            Me.AbrirInformePredeterminado()
        End Set
    End Property

    ''' <summary>
    ''' Si hay aplicación en el projectControl, busca al informe predeterminado y, si no la hay e informe lo pone a nulo
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AbrirInformePredeterminado()
        'Luego encontramos el informe pro defecto
        If Me.Aplicacion Is Nothing Then
            Me.InformeActivo = Nothing
        Else
            ' A report that is still open and not deleted is kept. Only an empty or deleted one is
            ' replaced by the default.
            If Me.InformeActivo Is Nothing OrElse Me.InformeActivo.HaSidoBorrado Then
                Me.InformeActivo = Me.Aplicacion.InformePredeterminado
            End If
        End If
        ' Keeps the tree selection in step with the active report, including Nothing.
        If Me.WorkspaceInformes.tvInformes IsNot Nothing Then Me.WorkspaceInformes.tvInformes.ElementoSeleccionado = Me.InformeActivo
    End Sub

    ''' <summary>
    ''' Guarda todos los cambios de la aplicación en el repositorio
    ''' </summary>
    ''' <remarks></remarks>
    <Accion("Guardar aplicación", Formularios.F9), GrupoArchivo(), SoloServidor()> _
    Public Sub GuardarAplicacion()
        ' Requires an assigned application whose repository UI is a UIRepo. Otherwise the cast or
        ' the member access throws.
        CType(Me.Aplicacion.Repo.UI, UIRepo).GuardarCambios(Me.Aplicacion)
    End Sub

#End Region

#Region "Formato impresión"

    '''<summary>
    ''' Panel de impresión de Páginas 
    '''</summary>
    Private _PanelImprimible As PrintPanelDocument
    Private _PanelImprimibleInforme As ucInforme

    ''' <summary>
    ''' Devuelve el panel imprimible y lo inicializa si es preciso
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function PanelImprimible() As PrintPanelDocument
        If Me._PanelImprimible Is Nothing OrElse Me._PanelImprimibleInforme IsNot Me.ucInforme Then
            Me._PanelImprimible = New PrintPanelDocument(Me.ucInforme)
            Me._PanelImprimibleInforme = Me.ucInforme
        End If
        Return Me._PanelImprimible
    End Function
    
    ''' <summary>
    ''' Configura la página para su impresión
    ''' </summary>
    ''' <remarks></remarks>
    <Accion("Configurar página...", Formularios.F15), AccionBasica(), GrupoImprimir, SoloDesktop()> _
    Public Sub ConfigurarPagina()
        Me.PanelImprimible.ConfigurarPagina()
    End Sub

    ''' <summary>
    ''' Muestra en un diálogo la vista previa de la página actual
    ''' </summary>
    ''' <remarks></remarks>
    <Accion("Vista preliminar", Formularios.F16), AccionBasica(), GrupoImprimir, SoloDesktop()> _
    Public Sub VistaPrevia()
        ' The screen is captured first so the preview shows the report as currently displayed.
        Me.PanelImprimible.CapturarPantalla()
        Me.PanelImprimible.VistaPrevia()
    End Sub

    ''' <summary>
    ''' Envia a la impresora predeterminada la página actual
    ''' </summary>
    ''' <remarks></remarks>
    <Accion("Imprimir...", Formularios.F17), AccionBasica(), GrupoImprimir, SoloDesktop()> _
    Public Sub Imprimir()
        ' The screen is captured first so the printout matches the current view.
        Me.PanelImprimible.CapturarPantalla()
        Me.PanelImprimible.Imprimir()
    End Sub

#End Region

#Region "Acciones"

    ''' <summary>
    ''' Lanza las propiedades de la aplicación
    ''' </summary>
    ''' <remarks></remarks>
    <Accion("Propiedades de la aplicación", Formularios.F1), GrupoAplicacion()> _
    Public Sub PropiedadesAplicacion()
        ' Only the ControlTotal profile may open the properties. An application must be assigned, or this
        ' line throws.
        If Me.Aplicacion.Perfil = PerfilesPredeterminados.ControlTotal Then
            Me.Aplicacion.UI.AbrirPropiedades()

            'Actualizamos el título si se han cambiado las propiedades de la aplicación
            If Me.ucInforme IsNot Nothing Then Me.ucInforme.WorkSpace.RecrearPaneles()

            ' The title is raised after the properties dialog, since the dialog may have renamed
            ' items.
            Me.ActualizarTitulo()
        Else
            Comun.Box.MensajeInfo("No tiene permisos para acceder a las propiedades de esta aplicación. Consulte con el administrador del sistema")
        End If
    End Sub

    ''' <summary>
    ''' Muestra u oculta las dependencias del informe actual
    ''' </summary>
    ''' <remarks></remarks>
    <Accion("Ver dependencias", Formularios.F2), GrupoAplicacion(), Boton(Botones.Toggle)> _
    Public Property VerDependencias() As Boolean
        Get
            ' With no report open, dependencies read as hidden and setting them does nothing.
            If Me.ucInforme Is Nothing Then
                Return False
            Else
                Return Me.ucInforme.VerDependencias
            End If
        End Get
        Set(ByVal value As Boolean)
            If Me.ucInforme IsNot Nothing Then
                Me.ucInforme.VerDependencias = VALUE
            End If
        End Set
    End Property

    ''' <summary>
    ''' Acción que permitirá actualizar el informe
    ''' </summary>
    ''' <remarks></remarks>
    <Accion("Actualizar informe", Formularios.F3), GrupoAplicacion(), Boton(Botones.Boton)> _
    Public Sub ActualizarInforme()
        If Me.ucInforme Is Nothing Then
            Comun.Box.MensajeCritico("No hay ningún informe abierto en este momento.")
        Else
            If Me.ucInforme.Informe.CatalogoEfectivo Is Nothing Then
                Comun.Box.MensajeCritico("No tiene acceso al catálogo de este informe o éste ha sido eliminado.")
            Else
                ' Cube catalogs are recalculated on every manual refresh, before the report itself
                ' is refreshed.
                If Me.InformeActivo.CatalogoEfectivo.EsCubo Then
                    Dim FrmCalcularCubo As New FrmCalcularCubo(Me.InformeActivo.CatalogoEfectivo)
                    FrmCalcularCubo.Ejecutar()
                End If
                Me.ucInforme.ActualizarInforme()
            End If
        End If
    End Sub

#End Region

#Region "Propiedades de la vista"

    ''' <summary>
    ''' Devuelve el título del elemento controlado por este projectcontrol
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Titulo() As String Implements Vision.Titulo
        ' With no application the title is a fixed message. With an application but no report it
        ' is empty.
        If Me.Aplicacion Is Nothing Then
            Return "Ninguna aplicación abierta"
        ElseIf Me.InformeActivo Is Nothing Then
            Return String.Empty
        Else
            Return Me.InformeActivo.Nombre
        End If
    End Function

    ''' <summary>
    ''' Devuelve el título del elemento
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function TituloLateral() As String Implements Vision.TituloLateral
        If Me.Aplicacion Is Nothing Then
            Return String.Empty
        Else
            Return Me.Aplicacion.Nombre()
        End If
    End Function

    ''' <summary>
    ''' Devuelve un icono para el elemento
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Icono() As Image Implements Vision.Icono
        If Me.InformeActivo Is Nothing Then
            Return Nothing
        Else
            Return recRibbon.document32
        End If
    End Function

    ''' <summary>
    ''' Devuelve el icono del elemento
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IconoLateral() As Image Implements Vision.IconoLateral
        If Me.Aplicacion Is Nothing Then
            Return Nothing
        Else
            Return Me.Aplicacion.Repo.Logo32Efectivo
        End If
    End Function

    ''' <summary>
    ''' Devuelve el servidor
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Servidor() As Servidor Implements Vision.Servidor
        ' The server comes from the application's catalog. Without either, Nothing is returned.
        If Me.Aplicacion IsNot Nothing AndAlso Me.Aplicacion.Catalogo IsNot Nothing Then
            Return Me.Aplicacion.Catalogo.Servidor
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Actualiza el status del servidor cuando cambia el catálogo
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub _Aplicacion_CatalogoCambiado(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Aplicacion.CatalogoCambiado
        Me.ActualizarStatusServidor()
    End Sub

    ''' <summary>
    ''' Proceso que trata las pulsaciones simples de teclaS en esta vista
    ''' </summary>
    ''' <param name="KeyCode"></param>
    ''' <remarks></remarks>
    Public Sub KeyUp(ByVal KeyCode As Windows.Forms.Keys) Implements Vision.KeyUp
        ' F5 and F9 match the shortcut labels set in the constructor.
        If KeyCode = Keys.F5 Then
            ActualizarInforme()
        ElseIf KeyCode = Keys.F9 Then
            ' The title event follows the toggle.
            Me.VerDependencias = Not VerDependencias
            Me.ActualizarTitulo()
        End If
    End Sub

    ''' <summary>
    ''' Devuelve la paleta de colores para esta vista
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PaletaColores() As TipoPaletasColores Implements Vision.PaletaColores
        If Me.Aplicacion Is Nothing Then
            Return TipoPaletasColores.Ninguno
        Else
            Return Me.Aplicacion.PaletaColoresEfectiva
        End If
    End Function

    ''' <summary>
    ''' Proceso que devuelve los items de proyecto si los hay
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function Items() As IEnumerable(Of AutoAccion) Implements Vision.Items
        Dim lista As New List(Of AutoAccion)
        If Me.Aplicacion IsNot Nothing Then
            ' Actions and add-ins are offered only while an application is assigned. Every add-in
            ' UI must be a UIComplemento, or the conversion throws.
            lista.AddRange(Me.Acciones.Items.ToList)
            lista.AddRange(Me.Aplicacion.Complementos.ToList.ConvertAll(Of AutoAccion)(Function(c As Complemento) CType(c.UI, UIComplemento).AutoAccionEjecutar()))
        End If
        Return lista
    End Function

#End Region

#Region "Métodos Publicos"

    ''' <summary>
    ''' The report must be in DicInformes, or the indexer throws. The args may be Nothing when
    ''' called from AntesDeEliminar.
    ''' </summary>
    Public Sub AntesDeEliminarInforme(ByVal sender As Object, ByVal ev As SydadexAntesEventArgs)
        Dim i As Informe = CType(sender, Informe)
        ' The active report is cleared before its control is closed, so the view no longer shows
        ' that control.
        If Me.InformeActivo Is i Then Me.InformeActivo = Nothing
        Me.DicInformes(i).CerrarInforme()
        Me.DicInformes.Remove(i)
        ' The handler is detached so a later deletion event of this report cannot reach this view.
        RemoveHandler i.AntesDeEliminarElemento, AddressOf AntesDeEliminarInforme
    End Sub

    ''' <summary>
    ''' Antes de eliminar de la interfaz
    ''' </summary>
    ''' <param name="a"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub AntesDeEliminar(ByVal a As ClaseBase, ByVal e As SydadexAntesEventArgs) Handles _Aplicacion.AntesDeEliminarElemento
        ' Deletion is cancelled while the report control is hosted in a form.
        If Me.ucInforme IsNot Nothing AndAlso Me.ucInforme.ParentForm IsNot Nothing Then
            e.Cancelado = True
            Comun.Box.MensajeExclamativo("No es posible eliminar la aplicación activa.")
        Else
            Me.InformeActivo = Nothing
            ' The keys are copied to a list first, because AntesDeEliminarInforme removes entries,
            ' and changing a dictionary during enumeration throws.
            Me.DicInformes.Keys.Select(Function(i As Informe) i).ToList.ForEach(Sub(i As Informe) Me.AntesDeEliminarInforme(i, Nothing))
        End If
    End Sub

#End Region

#Region "Eventos del user control"

    Private Sub ucInforme_MostrarFormato(ByVal sender As Object, ByVal e As SydadexEmptyEventArgs) Handles ucInforme.MostrarFormato
        Me.WorkspaceInformes.MostrarFormato()
    End Sub

#End Region

#Region "Métodos Privados"

    ''' <summary>
    ''' Lanza el evento de servidor cambiado
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ActualizarStatusServidor()
        RaiseEvent ServidorCambiado(Me, SydadexEmptyEventArgs.Empty())
    End Sub

    ''' <summary>
    ''' Lanza el evento actualizar el título del formulario
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ActualizarTitulo()
        RaiseEvent TituloCambiado(Me, SydadexEmptyEventArgs.Empty())
    End Sub

    Public Function PanelLateral() As Control Implements Vision.PanelLateral
        ' The report workspace is the side panel, created with the view and never replaced.
        Return Me.WorkspaceInformes
    End Function

#End Region

    ''' <summary>
    ''' Si cambia el nombre hay que actualizar el título
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub _InformeActivo_NombreCambiado(ByVal sender As Object, ByVal e As SydadexEmptyEventArgs) Handles _InformeActivo.NombreCambiado
        ' A rename of the active report only refreshes the title.
        Me.ActualizarTitulo()
    End Sub

End Class
End Namespace
