' Gathers repository-wide desktop actions: saving, repository options, administration screens and
' opening or creating catalogs and applications. The constructor stores the repository and the
' desktop form, builds the AutoAcciones collection over this instance and the repository, assigns
' icons by delegate lookup and creates the ucTareas control. Items filters that collection against
' the view the desktop currently has open. As a result, the application commands appear only with
' an application view and the catalog commands only with a catalog view. Most administration
' actions cast the UI object of a repository member to its concrete type and hand the work to it.
Imports Sydadex.BI.Core
Imports Sydadex.UI.Repositorio
Imports Sydadex.UI.Aplicaciones
Imports Sydadex.UI.Catalogos
Imports Sydadex.UI.Comun
Imports System.Windows.Forms
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Catalogos
Imports Sydadex.UI.EditorAplicaciones
Imports Sydadex.UI.EditorCatalogos
Imports Sydadex.UI.Aplicaciones.UIAplicaciones
Imports Sydadex.UI.Recursos.NuevoUIPlantillas

Namespace Repositorio
    <AttMetaClase(TiposBase.NADA)> _
    Friend Class AccionesRepo

        Private _tssTareas As ucTareas
        ''' <summary>
        ''' Task control created in the constructor for the same repository that the actions use.
        ''' </summary>
        Public Property tssTareas() As ucTareas

            Get
                Return Me._tssTareas
            End Get
            Set(value As ucTareas)
                Me._tssTareas = value
            End Set
        End Property

        Friend Function Items() As IEnumerable(Of AutoAccion)
            ' ToList makes a copy, so the removals below do not alter the underlying action
            ' collection.
            Dim lista = Acciones.Items.ToList
            ' Example: with a catalog view open, both application entries are removed and the
            ' catalog entries stay; with neither view open, all four are removed.
            If Not (TypeOf (frmDesktop.VisionAbierta) Is ucAplicacion) Then
                lista.Remove(Acciones.Item(AddressOf NuevaAplicacion))
                lista.Remove(Acciones.Item(AddressOf AbrirAplicacion))
            End If
            If Not (TypeOf (frmDesktop.VisionAbierta) Is ucCatalogo) Then
                lista.Remove(Acciones.Item(AddressOf NuevoCatálogo))
                lista.Remove(Acciones.Item(AddressOf AbrirCatalogo))
            End If
            Return lista
        End Function

        Public Sub New(repo As Repo, Desktop As UI.Comun.IFrmBingo)
            Me.Repo = repo
            ' Desktop must actually be a frmDesktop, since the field has that type and this
            ' assignment converts it.
            frmDesktop = Desktop
            ' The collection must exist before the icon lookups below, and it receives the
            ' repository assigned just above.
            Acciones = New AutoAcciones(Me, repo)

            Acciones.Item(AddressOf PropiedadesRepositorio).Icono32 = My.Resources.Books24
            Acciones.Item(AddressOf AdministrarTecnlogias).Icono32 = My.Resources.AdminTec24
            Acciones.Item(AddressOf AdministrarUsuarios).Icono32 = My.Resources.adminUsers24
            Acciones.Item(AddressOf AdministrarAplicaciones).Icono16 = My.Resources.PinRed24
            Acciones.Item(AddressOf AdministrarCatalogos).Icono16 = My.Resources.PinBlue24
            Acciones.Item(AddressOf AdministrarPlantillasGlobales).Icono16 = My.Resources.Pencil24
            Acciones.Item(AddressOf AdministrarPlanificaciones).Icono16 = My.Resources.Alarm24
            Acciones.Item(AddressOf GuardaTodo).Icono16 = My.Resources.Guardar24
            Acciones.Item(AddressOf AbrirCatalogo).Icono16 = My.Resources.FolderCubos24
            tssTareas = New Repositorio.ucTareas(repo)
        End Sub

        Public Property Repo As Repo
        Private frmDesktop As Comun.frmDesktop

        Private Acciones As AutoAcciones

        <Accion("Guardar", 4)> _
        <GrupoArchivo()> _
        <SoloModoConectado()> _
        Public Sub GuardaTodo()
            Dim msg = DirectCast(Repo.UI, UIRepo).GuardarCambios
            ' Only a non-informational result is shown to the user, so a plain successful save
            ' stays silent.
            If Not msg.EsInfo Then
                Box.MensajeExclamativo(msg.Mensaje)
            End If
        End Sub

        <Accion("Opciones generales", 20)> _
        <SoloAdministradores()> _
        <GrupoArchivo()> _
        <SoloModoConectado()> _
        <SoloDesktop()> _
        Public Sub PropiedadesRepositorio()
            If Repo Is Nothing Then
                Box.MensajeCritico("No está conectado a ningún repositorio en este momento.")
                Exit Sub
            End If
            Repo.UI.AbrirPropiedades()
        End Sub

        <Accion("Administración de tecnologías", 12)> _
        <SoloDisenadores()> _
        <GrupoAdministracion()> _
        <SoloDesktop()> _
        Public Sub AdministrarTecnlogias()
            DirectCast(Repo.Tecnologias.UI, Recursos.UITecnologias).AdministrarTecnologias()
        End Sub

        <Accion("Administración de aplicaciones", 13)> _
        <GrupoAdministracion()> _
        <SoloModoMultiAplicacion()> _
        <SoloDisenadores()> _
        <SoloDesktop()> _
        Public Sub AdministrarAplicaciones()
            DirectCast(Repo.Aplicaciones.UI, UIAplicaciones).AdministrarAplicaciones()
        End Sub

        <Accion("Administración de catálogos", 14)> _
        <SoloDisenadores()> _
        <GrupoAdministracion()> _
        <SoloModoMultiAplicacion()> _
        <SoloDesktop()> _
        Public Sub AdministrarCatalogos()
            DirectCast(Repo.Catalogos.UI, UICatalogos).AdministrarCatalogos()
        End Sub

        <Accion("Planificaciones", 16)> _
        <GrupoAdministracion()> _
        <Beta()> _
        <SoloServidor()> _
        Public Sub AdministrarPlanificaciones()
            ' Schedules are taken from the connected user rather than from the repository itself.
            DirectCast(Repo.UsuarioConectado.Planificaciones.UI, UIPlanificaciones).AdministrarPlanificaciones()
        End Sub


        <Accion("Plantillas globales", 19)> _
        <GrupoBeta()> _
        <Beta()> _
        Public Sub AdministrarPlantillasGlobales()

            ' Lists only items of type PlantillaGlobal from the repository templates; the form is
            ' disposed once Abrir returns.
            Using frm As New FrmSeleccionar(Repo.Plantillas, TiposBase.PlantillaGlobal)
                frm.AllowDrop = True
                frm.Abrir("Administración de plantillas globales", "La siguiente lista muestra las plantillas que puede utilizar en cualquier aplicación")
            End Using
        End Sub

        <Accion("Administración de usuarios", 14)> _
        <SoloAdministradores()> _
        <GrupoAdministracion()> _
        <SoloServidor()> _
        <SoloDesktop()> _
        Public Sub AdministrarUsuarios()
            DirectCast(Repo.Usuarios.UI, UIUsuarios).AdministrarUsuarios()
        End Sub

        <Accion("Abrir catálogo", 10)> _
        <AccionBasica()> _
        <GrupoArchivo()> _
        <SoloDisenadores()> _
        <SoloModoMultiAplicacion()> _
        <SoloDesktop()> _
        Public Sub AbrirCatalogo()
            Dim ctlg As Catalogo = DirectCast(Repo.UI, UIRepo).AbrirCatalogo()
            ' Nothing means no catalog was chosen.
            If ctlg Is Nothing Then Exit Sub

            Dim acc = DirectCast(ctlg.UI, UICatalogo)

            ' Or does not short-circuit, so AbrirDisenadorCatalogos is evaluated even when access
            ' is already denied; either value being False blocks opening.
            If Not ctlg.AccesoPermitido Or Not acc.AbrirDisenadorCatalogos Then
                Box.MensajeExclamativo("No dispone de los permisos necesarios para acceder a este catálogo.")
                Exit Sub
            End If
            ' Ordinary catalogs are loaded into the catalog view, while cubes open their property
            ' editor instead.
            If Not ctlg.EsCubo Then
                frmDesktop.VisionCatalogo.Catalogo = ctlg
            Else
                ctlg.UI.AbrirPropiedades()
            End If

        End Sub

        <Accion("Nuevo catálogo", 11)> _
        <GrupoArchivo()> _
        <SoloDisenadores()> _
        <SoloModoMultiAplicacion()> _
        <SoloDesktop()> _
        Public Sub NuevoCatálogo()
            Dim ctlg = DirectCast(Repo.Catalogos.UI, UICatalogos).AsistenteNuevoCatalogo
            If ctlg Is Nothing Then Exit Sub
            ' A newly created cube is not loaded into the catalog view; the user only gets a
            ' confirmation.
            If ctlg.EsCubo Then
                Box.MensajeInfo("Cubo creado.")
                Exit Sub
            End If
            frmDesktop.VisionCatalogo.Catalogo = ctlg
        End Sub

        <Accion("Abrir aplicación", 10)> _
        <AccionBasica()> _
        <GrupoArchivo()> _
        <SoloModoMultiAplicacion()> _
        Public Sub AbrirAplicacion()
            Dim ap As Aplicacion = DirectCast(Repo.UI, UIRepo).AbrirAplicacion
            If ap Is Nothing Then Exit Sub
            If Not ap.AccesoPermitido Then
                Box.MensajeExclamativo("No dispone de los permisos necesarios para acceder a esta aplicación.")
                Exit Sub
            End If
            frmDesktop.VisionInformes.Aplicacion = ap
        End Sub


        <Accion("Nueva aplicación", 11)> _
        <GrupoArchivo()> _
        <SoloModoMultiAplicacion()> _
        Public Sub NuevaAplicacion()
            Dim ap As Aplicacion = Me.Repo.Aplicaciones.NuevaAplicacion()
            ' If the basic property dialog returns False, the freshly created application is
            ' deleted again, so cancelling leaves no empty application behind. On acceptance, the
            ' application gets a first report before it is shown.
            If DirectCast(ap.UI, UIAplicacion).AbrePropiedadesBasicas Then
                ap.Informes.NuevoInforme.Nombre = "Informe 1"

                frmDesktop.VisionInformes().Aplicacion = ap
            Else
                ap.EliminaElemento()
            End If
        End Sub

    End Class

End Namespace
