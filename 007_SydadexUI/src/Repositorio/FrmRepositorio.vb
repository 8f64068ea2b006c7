' A settings dialog that edits the Repo passed to its constructor. frm_Load copies the repo's
' name, timeout, message size, logos, SMTP settings, flags and palette into the controls, and
' Aceptar writes them back when the dialog is accepted through IBingoForm. The repo is otherwise
' changed only by the reconnect button, which pushes the timeout and size first. Beta features
' (the TabMasAvanzado page, the beta checkbox and the explore button) appear only when ActivarBeta
' is set or after three Ctrl+clicks on TabDef. Other buttons export the solution, open and browse
' a local repository file, and pick or reset the logos.
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.Framework.Reflection
Imports Sydadex.Framework.General
Imports System.Collections.Generic
Imports System.Drawing.Imaging
Namespace Repositorio
<attBingoForm(TiposBase.Undefined, "Solución Business Intelligence", "Una solución Business Intelligence es un conjunto de conexiones, catálogos y aplicaciones. Establezca las propiedades básicas de esta solución.", FormBorderStyle.Fixed3D)>
Friend Class FrmRepositorio
    Implements IBingoForm

    ''' <summary>
    ''' Shared by every handler; set once in the constructor.
    ''' </summary>
    Private Repo As Repo


    ''' <summary>
    ''' The repo is stored before InitializeComponent; frm_Load, which reads it, runs only later
    ''' when the form is shown.
    ''' </summary>
    Sub New(ByVal miRepo As Repo)
        Repo = miRepo
        Call InitializeComponent()
    End Sub

    ''' <summary>
    ''' No validation is done, so the result is always True.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Dim ok As Boolean = True

        Repo.Nombre = txtNombre.Text

        ' The timeout and size are applied twice: here through the setter methods and again
        ' through Timeout and MbMensaje below, with the same control values.
        Repo.SetSegundosTimeout(cboTimeout.Value)
        Repo.SetMaxMessageSizeMb(cboMessageSize.Value)

        ' A logo reset to the default is stored as Nothing, even though the picture box shows the
        ' built-in logo.
        Repo.Logo32 = Me.Logo32
        Repo.Logo48 = Me.Logo48

        Repo.SmtpServidor = txtHostSMTP.Text
        Repo.SmtpAutentificacion = Me.chkAutentificacion.Checked
        Repo.SmtpUsuario = txtUsuarioSMTP.Text
        Repo.SmtpPassword = txtPasswordSMTP.Text

        Repo.ActivarBeta = chkBeta.Checked
        Repo.LogAcciones = chkLog.Checked
        Repo.Timeout = cboTimeout.Value
        Repo.MbMensaje = cboMessageSize.Value
        ' With no palette selected, Azul is stored.
        If cboPaletaColores.SelectedItem IsNot Nothing Then
            ' The items are EnumItem entries loaded by Box.CargarComboEnum in frm_Load.
            Repo.PaletaColores = CType(cboPaletaColores.SelectedItem, EnumItem).Valor()
        Else
            Repo.PaletaColores = TipoPaletasColores.Azul
        End If
        Repo.NoGuardarCubosServidor = Me.chkNoGuardarCubosServidor.Checked
        Repo.ModoSimplificado = Me.chkModoMonoAplicacion.Checked

        Return ok
    End Function
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboTimeout.Value = Repo.Timeout
        cboMessageSize.Value = Repo.MbMensaje

        txtNombre.Text = Repo.Nombre
        ' Assigning through the properties also refreshes the picture boxes, showing the default
        ' logo for Nothing.
        Logo32 = Repo.Logo32
        Logo48 = Repo.Logo48

        txtHostSMTP.Text = Repo.SmtpServidor
        Me.chkAutentificacion.Checked = Repo.SmtpAutentificacion
        txtUsuarioSMTP.Text = Repo.SmtpUsuario
        txtPasswordSMTP.Text = Repo.SmtpPassword

        Me.chkBeta.Checked = Repo.ActivarBeta
        Me.chkLog.Checked = Repo.LogAcciones

        txtWSrepo.Text = Repo.UbicacionSolucion()

        Me.chkBeta.Visible = Repo.ActivarBeta
        btnExplorar.Visible = Repo.ActivarBeta
        Box.CargarComboEnum(Me.cboPaletaColores, GetType(TipoPaletasColores), Repo.PaletaColores)
        ' TabDef_Click can add this page back later.
        If Not Repo.ActivarBeta Then
            TabControl1.Pages.Remove(TabMasAvanzado)
        End If

        ' For a local repo both tabs are hidden, but the next statement resets TabCorreo from
        ' ActivarBeta. Only TabAvanzado stays hidden for local repos.
        If Repo.EsLocal Then
            TabCorreo.Visible = False
            TabAvanzado.Visible = False
        End If
        TabCorreo.Visible = Repo.ActivarBeta

        Me.chkNoGuardarCubosServidor.Checked = Repo.NoGuardarCubosServidor

        If Repo.EsLocal Then
            Me.chkNoGuardarCubosServidor.Enabled = False
        End If

        Me.chkModoMonoAplicacion.Checked = Repo.ModoSimplificado
        ' The name is locked only for a local repo that already has a name. A local repo with
        ' SolucionSinNombre True stays editable.
        txtNombre.ReadOnly = Repo.EsLocal And Not Repo.SolucionSinNombre
    End Sub

    Private _Logo32 As Drawing.Bitmap
    Public Property Logo32() As Drawing.Bitmap
        Get
            Return Me._Logo32
        End Get
        Set(ByVal valor As Drawing.Bitmap)
            Me._Logo32 = valor
            If valor Is Nothing Then
                ' With no custom logo, the built-in icon is shown at its own default size.
                Me.picLogo32.Image = Graficos.SydadexLogo.ToBitmap
            Else
                Me.picLogo32.Image = valor
            End If
        End Set
    End Property

    Private _Logo48 As Drawing.Bitmap
    Public Property Logo48() As Drawing.Bitmap
        Get
            Return Me._Logo48
        End Get
        Set(ByVal valor As Drawing.Bitmap)
            Me._Logo48 = valor

            If valor Is Nothing Then
                ' Takes a 48x48 image from the icon; the icon is disposed once it has been copied
                ' to a bitmap.
                Using ico As New Drawing.Icon(Graficos.SydadexLogo, 48, 48)
                    Me.picLogo48.Image = ico.ToBitmap()
                End Using
            Else
                Me.picLogo48.Image = valor
            End If

        End Set
    End Property

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Private Sub btnExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportar.Click
        Dim BoxRes As Boolean

        BoxRes = Comun.Box.Question("Esta operación puede tardar bastante tiempo. ¿Quiere continuar?")

        If BoxRes Then
            Cursor = Cursors.WaitCursor
            ' A False result is reported to the user as a cancelled export.
            Dim ok As Boolean = UIRepo.GuardarSolucion(Repo.ExportarElemento, Repo.Nombre)
            If ok Then
                Box.MensajeInfo("Ha finalizado la exportación del repositorio.")
            Else
                Box.MensajeInfo("Se ha cancelado la exportación del repositorio.")
            End If
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing both when the dialog is dismissed and after showing an error, so callers
    ''' must check for Nothing.
    ''' </summary>
    Public Shared Function AbrirRepositorioArchivo() As Repo
        Using open As OpenFileDialog = UIHelpers.OpenFileDialog()
            If open.ShowDialog = Windows.Forms.DialogResult.OK Then
                Try
                    Return Repo.AbrirRepoLocal(open.FileName())
                Catch ex As Exception
                    Box.MensajeCritico("Ha ocurrido un error imprevisto al abrir el archivo", ex)
                    Return Nothing
                End Try
            Else
                Return Nothing
            End If
        End Using
    End Function
    Private Sub btnExplorarLocal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExplorarLocal.Click
        Dim repoLocal As Repo = AbrirRepositorioArchivo()
        If repoLocal IsNot Nothing Then
            ExplorarRepositorio(repoLocal)
        End If
    End Sub

    ''' <summary>
    ''' Counts Ctrl+clicks on TabDef and is never reset.
    ''' </summary>
    Private clics As Integer

    Private Sub TabDef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabDef.Click
        ' Counting happens only while the beta checkbox is hidden. Once the third click shows it,
        ' this condition is False, so later clicks do nothing.
        If Not Me.chkBeta.Visible And My.Computer.Keyboard.CtrlKeyDown Then
            clics += 1
            If clics = 3 Then
                Me.chkBeta.Visible = True
                btnExplorar.Visible = True
                ' The Contains check keeps the page from being added twice.
                If Not TabControl1.Pages.Contains(TabMasAvanzado) Then TabControl1.Pages.Add(TabMasAvanzado)
            End If
        End If
    End Sub

    Private Sub ExplorarRepositorio(ByVal repoExploracion As Repo)
        Comun.FrmMostrarArbol.Mostrar(repoExploracion, "Repositorio", "Exploración del repositorio")
    End Sub

    Private Sub btnExplorar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExplorar.Click
        ExplorarRepositorio(Repo)
    End Sub

    Private Sub btnLogoPredeterminado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogoPredeterminado.Click
        Me.Logo32 = Nothing
        Me.Logo48 = Nothing
    End Sub

    Private Sub picLogo32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogo32.Click
        Using openFrm As New OpenFileDialog()
            openFrm.DefaultExt = "bmp"
            If openFrm.ShowDialog() = DialogResult.OK Then
                ' A failed load gives Nothing, so the setter falls back to the default logo.
                Me.Logo32 = LoadBitmap(openFrm.FileName)
            End If
        End Using
    End Sub

    Private Sub picLogo48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogo48.Click
        Using openFrm As New OpenFileDialog()
            openFrm.DefaultExt = "bmp"
            If openFrm.ShowDialog() = DialogResult.OK Then
                Me.Logo48 = LoadBitmap(openFrm.FileName)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' On any failure the error is shown and Nothing is returned, not thrown.
    ''' </summary>
    Friend Shared Function LoadBitmap(ByVal f As String) As Drawing.Bitmap
        Dim img As Drawing.Bitmap
        Try
            img = New Drawing.Bitmap(f)
        Catch ex As Exception
            img = Nothing
            Comun.Box.MensajeCritico("El archivo seleccionado no parece ser una imagen válida.", ex)
        End Try
        Return img
    End Function

    Private Sub chkAutentificacion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutentificacion.CheckedChanged
        ' The SMTP credentials can be edited only while authentication is checked.
        Me.txtUsuarioSMTP.Enabled = Me.chkAutentificacion.Checked
        Me.txtPasswordSMTP.Enabled = Me.chkAutentificacion.Checked
    End Sub

    Private Sub btnReconectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReconectar.Click
        ' The current control values are pushed to the repo before reconnecting, even if Aceptar
        ' is never called. A failed reconnect shows no message here.
        Call Repo.SetSegundosTimeout(cboTimeout.Value)
        Call Repo.SetMaxMessageSizeMb(cboMessageSize.Value)
        If Repo.Reconectar() Then
            Box.MensajeInfo("¡Reconectado!")
        End If
    End Sub
End Class
End Namespace
