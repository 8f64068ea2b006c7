Imports System.IO
Imports Sydadex.BI.Core
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.EditorAplicaciones
Imports Sydadex.UI.EditorCatalogos
Imports Sydadex.UI.Repositorio

Namespace Comun
    ''' <summary>
    ''' Ventana principal del escritorio: la bienvenida o la visión abierta (editor de catálogos o de
    ''' aplicaciones, con su panel lateral), los menús de Archivo y del repositorio hechos con AutoAcciones
    ''' más las acciones de la visión, y las tareas en la barra de estado.
    ''' </summary>
    Public Class frmDesktop
        Inherits ComponentFactory.Krypton.Toolkit.KryptonForm
        Implements IFrmBingo

        Private _Repo As Repo
        Private ReadOnly _VisionCatalogo As New ucCatalogo
        Private ReadOnly _VisionInformes As New ucAplicacion
        Private _VisionAbierta As Vision
        Private ReadOnly Menu As New MenuStrip With {.Dock = DockStyle.Top}
        Private ReadOnly Estado As New StatusStrip
        Private ReadOnly lblServidor As New ToolStripStatusLabel
        Private ReadOnly Split As New SplitContainer With {.Dock = DockStyle.Fill, .FixedPanel = FixedPanel.Panel1}
        Private ReadOnly Archivo As AccionesArchivo
        Private AccionesRepositorio As AccionesRepo

        Public Sub New()
            Text = "Sydadex Classic"
            Size = New Size(1200, 800)
            StartPosition = FormStartPosition.CenterScreen
            Archivo = New AccionesArchivo(Me)
            Controls.Add(Split)
            Controls.Add(Estado)
            Controls.Add(Menu)
            Split.SplitterDistance = 260
            MainMenuStrip = Menu
            AddHandler _VisionCatalogo.TituloCambiado, AddressOf VisionCambiada
            AddHandler _VisionInformes.TituloCambiado, AddressOf VisionCambiada
            AddHandler _VisionCatalogo.ServidorCambiado, AddressOf ActualizarServidor
            AddHandler _VisionInformes.ServidorCambiado, AddressOf ActualizarServidor
            KeyPreview = True
            AbrirBienvenida()
        End Sub

        ''' <summary>Crea los presentadores de la solución (una vez por solución).</summary>
        Public Shared Sub InicializarUI(ByVal r As Repo)
            UIRepo.InicializarUI(r)
        End Sub

        ''' <summary>Abre la solución en una ventana nueva, con su aplicación predeterminada.</summary>
        Public Shared Sub Abrir(ByVal r As Repo)
            Dim frm As New frmDesktop
            frm.AbrirSolucion(r)
            frm.Show()
        End Sub

        ''' <summary>Abre el diseñador del catálogo en una ventana nueva.</summary>
        Public Shared Sub Abrir(ByVal c As BI.Catalogos.Catalogo)
            Dim frm As New frmDesktop
            frm.AbrirSolucion(c.Repo)
            frm._VisionCatalogo.Catalogo = c
            frm.MostrarVision(frm._VisionCatalogo)
            frm.Show()
        End Sub

        Public Function Repo() As Repo Implements IFrmBingo.Repo
            Return _Repo
        End Function

        Public Function VisionCatalogo() As ucCatalogo Implements IFrmBingo.VisionCatalogo
            MostrarVision(_VisionCatalogo)
            Return _VisionCatalogo
        End Function

        Public Function VisionInformes() As ucAplicacion Implements IFrmBingo.VisionInformes
            MostrarVision(_VisionInformes)
            Return _VisionInformes
        End Function

        Friend Function VisionAbierta() As Vision
            Return _VisionAbierta
        End Function

        Public Sub AbrirSolucion(ByVal r As Repo) Implements IFrmBingo.AbrirSolucion
            If r Is Nothing Then Return
            If r.UI Is Nothing Then InicializarUI(r)
            _Repo = r
            If Not String.IsNullOrEmpty(r.FileNameLocal) Then dsSolucionesRecientes.Registrar(r.FileNameLocal, True)
            AccionesRepositorio = New AccionesRepo(r, Me)
            Estado.Items.Clear()
            Estado.Items.Add(AccionesRepositorio.tssTareas)
            Estado.Items.Add(lblServidor)
            ' La aplicación predeterminada del usuario conectado o, si no tiene, la primera.
            Dim ap = If(r.UsuarioConectado Is Nothing, Nothing, r.UsuarioConectado.AplicacionPredeterminada)
            If ap Is Nothing Then ap = r.Aplicaciones.Hijos.OfType(Of BI.Aplicaciones.Aplicacion).FirstOrDefault(Function(a) Not a.EsCarpeta)
            Dim cat = r.Catalogos.Hijos.OfType(Of BI.Catalogos.Catalogo).FirstOrDefault
            If ap IsNot Nothing Then
                VisionInformes.Aplicacion = ap
            Else
                VisionCatalogo.Catalogo = cat
            End If
        End Sub

        ''' <summary>Abre un archivo .bi o se conecta (con inicio de sesión) a la URL de un servidor.</summary>
        Public Sub AbrirSolucion(ByVal nombre As String, ByVal EsArchivo As Boolean) Implements IFrmBingo.AbrirSolucion
            Dim r As Repo
            Cursor = Cursors.WaitCursor
            Try
                If EsArchivo Then
                    r = Repo.AbrirRepoLocal(New FileInfo(nombre))
                Else
                    r = FrmLogOn.ConectarServidor(New Uri(nombre))
                End If
            Catch ex As Exception
                Box.MensajeCritico("No se ha podido abrir la solución " & nombre, ex)
                Return
            Finally
                Cursor = Cursors.Default
            End Try
            If r Is Nothing Then Return
            dsSolucionesRecientes.Registrar(nombre, EsArchivo)
            AbrirSolucion(r)
        End Sub

        Public Sub AbrirBienvenida() Implements IFrmBingo.AbrirBienvenida
            _VisionAbierta = Nothing
            Split.Panel1.Controls.Clear()
            Split.Panel2.Controls.Clear()
            Split.Panel1Collapsed = True
            Split.Panel2.Controls.Add(New FrmBienvenida(Me) With {.Dock = DockStyle.Fill})
            ConstruirMenus()
            ActualizarTitulo(Me, SydadexEmptyEventArgs.Empty)
        End Sub

        ''' <summary>Se puede cerrar la solución si no tiene cambios, o si el usuario los guarda o los descarta.</summary>
        Public Function Cerrarable() As Boolean Implements IFrmBingo.Cerrarable
            If _Repo Is Nothing OrElse Not _Repo.TieneAlgunCambio Then Return True
            Select Case Box.TriQuestion("¿Desea guardar los cambios de la solución " & _Repo.Nombre & "?")
                Case DialogResult.Yes
                    CType(_Repo.UI, UIRepo).GuardarCambios(_Repo)
                    Return Not _Repo.TieneAlgunCambio
                Case DialogResult.No
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        Public Sub Cerrar() Implements IFrmBingo.Cerrar
            If _Repo IsNot Nothing AndAlso Not _Repo.EsLocal Then _Repo.CerrarSesion()
            _Repo = Nothing
            AccionesRepositorio = Nothing
            _VisionCatalogo.Catalogo = Nothing
            _VisionInformes.Aplicacion = Nothing
            Estado.Items.Clear()
            AbrirBienvenida()
        End Sub

        Private Sub MostrarVision(ByVal v As Vision)
            If v Is _VisionAbierta Then Return
            _VisionAbierta = v
            Split.Panel1.Controls.Clear()
            Split.Panel2.Controls.Clear()
            Dim lateral = v.PanelLateral
            Split.Panel1Collapsed = lateral Is Nothing
            If lateral IsNot Nothing Then
                lateral.Dock = DockStyle.Fill
                Split.Panel1.Controls.Add(lateral)
            End If
            Dim c = CType(v, Control)
            c.Dock = DockStyle.Fill
            Split.Panel2.Controls.Add(c)
            ConstruirMenus()
            ActualizarTitulo(Me, SydadexEmptyEventArgs.Empty)
            ActualizarServidor(v, SydadexEmptyEventArgs.Empty)
        End Sub

        ''' <summary>La barra de estado muestra el servidor de datos de la visión abierta.</summary>
        Private Sub ActualizarServidor(ByVal sender As Object, ByVal e As SydadexEmptyEventArgs)
            If sender IsNot _VisionAbierta Then Return
            Dim s = _VisionAbierta.Servidor
            lblServidor.Text = If(s Is Nothing, String.Empty, s.Nombre)
        End Sub

        ''' <summary>Un menú por grupo (Archivo, Administración...) con las acciones permitidas de Archivo, del repositorio y de la visión abierta.</summary>
        Private Sub ConstruirMenus()
            Menu.Items.Clear()
            Dim acciones As New List(Of AutoAccion)(Archivo.Items)
            If AccionesRepositorio IsNot Nothing Then acciones.AddRange(AccionesRepositorio.Items)
            If _VisionAbierta IsNot Nothing Then acciones.AddRange(_VisionAbierta.Items)
            For Each grupo In acciones.Where(Function(a) a.ConPermiso(_Repo) AndAlso Not a.SiempreOculto AndAlso Not a.EsMenuVacio).GroupBy(Function(a) If(String.IsNullOrEmpty(a.GrupoMenu), "Acciones", a.GrupoMenu))
                Dim menuGrupo As New ToolStripMenuItem(grupo.Key)
                For Each a In grupo.OrderBy(Function(x) x, New ComparerAcciones)
                    menuGrupo.DropDownItems.Add(a.NuevoMenuItem)
                Next
                Menu.Items.Add(menuGrupo)
            Next
            If _Repo IsNot Nothing Then
                ' Las dos visiones: sus acciones de Archivo (abrir o crear catálogos, aplicaciones) sólo están con la visión abierta.
                Dim ver As New ToolStripMenuItem("Ver")
                ver.DropDownItems.Add(New ToolStripMenuItem("Catálogos", Nothing, AddressOf VerCatalogos) With {.Checked = _VisionAbierta Is _VisionCatalogo})
                ver.DropDownItems.Add(New ToolStripMenuItem("Aplicaciones", Nothing, Sub() VisionInformes()) With {.Checked = _VisionAbierta Is _VisionInformes})
                Menu.Items.Add(ver)
            End If
            Dim ayuda As New ToolStripMenuItem("Ayuda")
            ayuda.DropDownItems.Add("Acerca de", My.Resources.About24, AddressOf AcercaDe)
            Menu.Items.Add(ayuda)
        End Sub

        ''' <summary>La visión de catálogos; sin catálogo abierto, con el primero de la solución (en modo simplificado ningún menú abre otro).</summary>
        Private Sub VerCatalogos(ByVal sender As Object, ByVal e As EventArgs)
            If _VisionCatalogo.Catalogo Is Nothing Then _VisionCatalogo.Catalogo = _Repo.Catalogos.Hijos.OfType(Of BI.Catalogos.Catalogo).FirstOrDefault
            VisionCatalogo()
        End Sub

        ''' <summary>La ventana Acerca de con la versión instalada del escritorio.</summary>
        Private Sub AcercaDe(ByVal sender As Object, ByVal e As EventArgs)
            Using frm As New FrmAcercaDe(_Repo, GetType(frmDesktop).Assembly) With {.VersionDeployment = Deployment.ApplicationVersion.ToString}
                frm.ShowDialog(Me)
            End Using
        End Sub

        ''' <summary>La visión ha cambiado de aplicación, informe o catálogo: sus acciones y su título también.</summary>
        Private Sub VisionCambiada(ByVal sender As Object, ByVal e As SydadexEmptyEventArgs)
            If sender Is _VisionAbierta Then ConstruirMenus()
            ActualizarTitulo(sender, e)
        End Sub

        Private Sub ActualizarTitulo(ByVal sender As Object, ByVal e As SydadexEmptyEventArgs)
            Dim titulo As String = "Sydadex Classic"
            If _Repo IsNot Nothing Then titulo &= " - " & _Repo.Nombre
            If _VisionAbierta IsNot Nothing Then titulo &= " - " & _VisionAbierta.Titulo
            Text = titulo
        End Sub

        Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            If _VisionAbierta IsNot Nothing Then _VisionAbierta.KeyUp(e.KeyCode)
        End Sub

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            If Not Cerrarable() Then e.Cancel = True
            MyBase.OnFormClosing(e)
        End Sub
    End Class
End Namespace
