' Shows a login dialog inside a FrmBasico host window and downloads the server repository for the
' entered credentials. ConectarServidor builds a manager for the URI and checks that its
' configuration downloaded, then calls Autentificar, which opens the dialog modally. On accept,
' Aceptar copies the fields into the manager, disables the host, and starts DescargarRepo on a
' pool thread. A 250 ms timer polls the Conectando flag: with no repository it re-enables the
' dialog for another try, otherwise it passes the repository to the IFrmBingo and closes the host.
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports System.Threading
Imports ComponentFactory.Krypton.Toolkit
Imports System.Text
Imports Sydadex.Framework.General

Namespace Comun
<attBingoForm(TiposBase.generales, "Conectar con el servidor", "Escriba su nombre y contraseña para establecer la conexión.", System.Windows.Forms.FormBorderStyle.Fixed3D)> _
Public Class FrmLogOn
    Implements IBingoForm

    Private frmBingo As IFrmBingo

    ''' <summary>
    ''' Returns Nothing in two cases: the configuration did not download (after a critical message),
    ''' or authentication produced no repository. The caller cannot tell which happened.
    ''' </summary>
    Public Shared Function ConectarServidor(ByVal Uri As Uri) As Repo
        Dim ManagerServicioBingo As New ManagerServicioBingo(Uri)

        If ManagerServicioBingo.EsDescargaConfiguracionCorrecta = False Then
            Dim str As New StringBuilder()

            str.AppendLine(String.Format("El servidor {0} no está disponible en este momento. ", ManagerServicioBingo.ServidorWeb.AbsoluteUri))
            str.AppendLine()
            str.AppendLine("Revise que el nombre del servidor sea correcto, y que tiene acceso a la red. Si el problema persiste, contacte con el administrador del sistema.")
            Box.MensajeCritico(str.ToString)
            Return Nothing
        End If

        If Autenticar(ManagerServicioBingo) = True Then
            Return ManagerServicioBingo.Repo
        End If

        Return Nothing
    End Function


    ''' <summary>
    ''' Passes no IFrmBingo, so a successful login only closes the dialog and opens nothing.
    ''' </summary>
    Public Shared Function Autenticar(ByVal a As Sydadex.BI.Core.ManagerServicioBingo) As Boolean
        If a Is Nothing Then Throw New ArgumentNullException("a")

        Return Autentificar(a, Nothing)
    End Function

    ''' <summary>
    ''' Requires an IFrmBingo because Temporizador_Tick hands it the downloaded repository.
    ''' </summary>
    Friend Shared Function Autenticar(ByVal a As Sydadex.BI.Core.ManagerServicioBingo, ByVal miFrmBingo As IFrmBingo) As Boolean
        If a Is Nothing Then Throw New ArgumentNullException("a")
        If miFrmBingo Is Nothing Then Throw New ArgumentNullException("miFrmBingo")

        Return Autentificar(a, miFrmBingo)
    End Function

    ''' <summary>
    ''' The result is read after ShowDialog returns, from whatever DescargarRepo left in the
    ''' manager. Login counts as successful only when both Repo and BingoWebService are set, however
    ''' the dialog was closed.
    ''' </summary>
    Private Shared Function Autentificar(ByVal a As Sydadex.BI.Core.ManagerServicioBingo, ByVal miFrmBingo As IFrmBingo) As Boolean
        Using frm As New FrmLogOn(a)
            Using FrmAutentificar As New FrmBasico(frm)

                ' Must be assigned before ShowDialog, because the timer tick reads it once the
                ' download ends.
                frm.frmBingo = miFrmBingo
                FrmAutentificar.Icon = Framework.General.Graficos.SydadexLogo()
                FrmAutentificar.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                FrmAutentificar.ShowInTaskbar = True
                frm.VerificarVersion(a)

                FrmAutentificar.ShowDialog()

                Return a.Repo IsNot Nothing AndAlso a.BingoWebService IsNot Nothing
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Only Autentificar creates this form. The stored password is shown only when the manager
    ''' keeps credentials.
    ''' </summary>
    Private Sub New(ByVal a As Sydadex.BI.Core.ManagerServicioBingo)
        If a Is Nothing Then Throw New ArgumentNullException("a")

        InitializeComponent()
        Me.ManagerServicioBingo = a
        txtServidor.Text = Me.ManagerServicioBingo.ServidorWeb.AbsoluteUri
        txtUsuario.Text = Me.ManagerServicioBingo.Usuario
        chkGuardar.Checked = Me.ManagerServicioBingo.GuardarCredenciales
        If Me.ManagerServicioBingo.GuardarCredenciales = True Then
            txtPassword.Text = Me.ManagerServicioBingo.Password
        Else
            txtPassword.Text = ""
        End If

        Logo48 = Me.ManagerServicioBingo.Logo48
        ' The current-credentials option applies only to Windows authentication. Otherwise the box
        ' is unchecked, disabled and hidden.
        If Me.ManagerServicioBingo.EsAutentificacionWindows Then
            chkCredencialesActuales.Enabled = True
            Me.UtilizarCredencialesActuales = Me.ManagerServicioBingo.UtilizarCredencialesActuales
            txtCredenciales.Text = "Introduzca sus credenciales de Windows:"
        Else
            chkCredencialesActuales.Checked = False
            chkCredencialesActuales.Enabled = False
            chkCredencialesActuales.Visible = False
            txtCredenciales.Text = "Introduzca sus credenciales de Bingo:"
        End If
    End Sub

    Private Sub frmLogon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.ParentForm IsNot Nothing AndAlso Me.ParentForm.Owner IsNot Nothing Then
            Me.ParentForm.Owner.Focus()
            Me.Focus()
            Me.ParentForm.Owner.Activate()
        End If
        ' In the constructor there is no ParentForm yet, so the setter only stored the image.
        ' Assigning it again here pushes it to the host.
        If Me.ParentForm IsNot Nothing Then
            Logo48 = Logo48
        End If

        ' With automatic start, the host's accept button is pressed for the user as soon as the
        ' form loads.
        If Me.ManagerServicioBingo.ArrancarAutomaticamente = True Then
            Dim owner As FrmBasico
            owner = DirectCast(ParentForm, FrmBasico)
            If owner IsNot Nothing Then
                owner.btnAceptar_Click(sender, e)
            End If
        End If
    End Sub

    Private _Logo48 As Bitmap = Nothing
    Private ManagerServicioBingo As Sydadex.BI.Core.ManagerServicioBingo

    ''' <summary>
    ''' The setter forwards the image to the host. DirectCast throws if the parent is any other form
    ''' type; with no parent the value is only stored.
    ''' </summary>
    Friend Property Logo48() As Bitmap
        Get
            Return _Logo48
        End Get
        Set(ByVal value As Bitmap)
            _Logo48 = value
            Dim owner As FrmBasico
            owner = DirectCast(Me.ParentForm, FrmBasico)
            If owner IsNot Nothing Then
                owner.CargarLogo(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Backed by the checkbox. Setting True clears and disables user and password; setting False
    ''' re-enables them but leaves them empty.
    ''' </summary>
    Friend Property UtilizarCredencialesActuales() As Boolean
        Get
            Return chkCredencialesActuales.Checked
        End Get
        Set(ByVal value As Boolean)
            chkCredencialesActuales.Checked = value
            txtUsuario.Enabled = Not value
            txtPassword.Enabled = Not value

            If value = True Then
                txtUsuario.Text = ""
                txtPassword.Text = ""
            End If
        End Set
    End Property

    Private Sub chkCredencialesActuales_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCredencialesActuales.CheckedChanged
        Me.UtilizarCredencialesActuales = Me.chkCredencialesActuales.Checked
    End Sub

    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub

    Dim WithEvents Temporizador As New Windows.Forms.Timer

    ''' <summary>
    ''' Always returns False. The host is closed later by Temporizador_Tick, once the download
    ''' finishes with a repository.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Me.ManagerServicioBingo.Usuario = txtUsuario.Text
        Me.ManagerServicioBingo.Password = txtPassword.Text

        Me.ManagerServicioBingo.UtilizarCredencialesActuales = chkCredencialesActuales.Checked
        Me.ManagerServicioBingo.GuardarCredenciales = chkGuardar.Checked

        DesactivarDialogo()

        ' The flag is raised before the work is queued, so the first tick cannot read False before
        ' the download starts.
        Me.Conectando = True
        Threading.ThreadPool.QueueUserWorkItem(Sub() Me.ConectarBackground())
        ' The tick runs on the UI thread, so AbrirSolucion and Close happen there even though the
        ' download does not.
        Temporizador.Interval = 250
        Temporizador.Start()

        Return False
    End Function

    Private Conectando As Boolean

    ''' <summary>
    ''' Runs on a pool thread and clears the flag only after DescargarRepo returns.
    ''' </summary>
    Friend Sub ConectarBackground()
        ManagerServicioBingo.DescargarRepo()

        Me.Conectando = False
    End Sub

    ''' <summary>
    ''' For example, a download of about one second is noticed within the fourth or fifth tick. The
    ''' timer is stopped first so the result is handled only once.
    ''' </summary>
    Private Sub Temporizador_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Temporizador.Tick
        If Me.Conectando = False Then
            Temporizador.Stop()

            ' With no repository, the controls come back on so the user can correct the fields and
            ' accept again.
            If ManagerServicioBingo.Repo Is Nothing Then
                ActivarDialogo()
                Return
            End If

            If Me.frmBingo IsNot Nothing Then Me.frmBingo.AbrirSolucion(Me.ManagerServicioBingo.Repo)
            If Me.ParentForm IsNot Nothing Then Me.ParentForm.Close()

        End If
    End Sub

    ''' <summary>
    ''' The timer is created with the form rather than by the designer, so it is stopped and
    ''' disposed here.
    ''' </summary>
    Private Sub FrmLogOn_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Temporizador.Stop()
        Temporizador.Dispose()
    End Sub

    ''' <summary>
    ''' Disables every control on the host, including its buttons, so accept cannot start a second
    ''' download while one is running.
    ''' </summary>
    Private Sub DesactivarDialogo()
        If Me.ParentForm IsNot Nothing Then Me.ParentForm.Cursor = Cursors.WaitCursor

        For Each control As Control In Me.ParentForm.Controls
            control.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' Undoes DesactivarDialogo and restores the normal cursor.
    ''' </summary>
    Private Sub ActivarDialogo()
        If Me.ParentForm Is Nothing Then Return

        For Each control As Control In Me.ParentForm.Controls
            control.Enabled = True
        Next
        Me.ParentForm.Cursor = Cursors.Default
    End Sub

    Private Sub VerificarVersion(ByVal managerServicioBingo As Sydadex.BI.Core.ManagerServicioBingo)
    End Sub

End Class
End Namespace
