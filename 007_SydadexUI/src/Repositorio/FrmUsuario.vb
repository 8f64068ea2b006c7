' Edits one repository user in a dialog: the constructor copies the user's values into the
' controls and into local properties, and Aceptar checks the input and writes the values back to
' the same user object. Property setters keep the radio buttons, enabled fields, icon and help
' text in step with each value. ActualizarAviso recomputes a single warning line whenever the
' account state, user type or default application changes. HaCambiadoPassword records whether
' either password box was edited, so the stored password is replaced only after real typing.
Imports Sydadex.BI.Repositorio

Namespace Repositorio
<Comun.attBingoForm(BI.Core.TiposBase.Usuario, "Usuario", "Defina las características de este usuario.", System.Windows.Forms.FormBorderStyle.Fixed3D)>
Friend Class FrmUsuario
    Implements Sydadex.UI.Comun.IBingoForm

    ''' <summary>
    ''' The user object being edited. Nothing on it changes until Aceptar passes its checks.
    ''' </summary>
    Private Usuario As BI.Repositorio.Usuario
    ''' <summary>
    ''' Set by either password box's TextChanged handler. Aceptar reads it to decide whether to call
    ''' EstablecerPassword.
    ''' </summary>
    Private HaCambiadoPassword As Boolean = False
    ''' <summary>
    ''' Directory path of the account, copied from the user and written back in Aceptar. The
    ''' directory picker may replace it.
    ''' </summary>
    Private Path As String

    Public Sub New(ByVal miUsuario As BI.Repositorio.Usuario)
        InitializeComponent()

        Usuario = miUsuario

        txtNombre.Text = Usuario.Nombre
        ' The boxes get a fixed text rather than the stored password. Assigning Text raises
        ' TextChanged, which sets HaCambiadoPassword to True.
        txtPassword.Text = "1234512345"
        txtConfirmarPassword.Text = "1234512345"

        Me.CheckDebeCambiar.Checked = Usuario.DebeCambiarPassword
        Me.CheckPermitirNulo.Checked = Usuario.PermitirPasswordNulo

        Me.CheckUsuarioDeshabilitado.Checked = Not Usuario.Activo

        Me.txtDescripción.Text = Usuario.Descripcion
        ' Clears the flag the two assignments above just set, so opening and accepting without
        ' typing leaves the password unchanged.
        HaCambiadoPassword = False
        Me.TipoUsuario = Usuario.TipoUsuario
        Me.AplicacionPredeterminada = Usuario.AplicacionPredeterminada
        ' The form keeps the opposite sense of the stored flag. The setter also enables or
        ' disables the password and directory controls.
        Me.AutentificacionBingo = Not Usuario.EsAutentificacionWindows
        Path = Usuario.Path
        Me.EsGrupoDirectorio = Usuario.EsGrupoDirectorio

        ' Runs once more after every value is loaded, because the TipoUsuario setter ran it before
        ' AplicacionPredeterminada was set.
        ActualizarAviso()
    End Sub

    Dim _TipoUsuario As TiposUsuario
    Public Property TipoUsuario As TiposUsuario
        Get
            Return _TipoUsuario
        End Get
        Set(ByVal value As TiposUsuario)
            ' The field is set before the radios. Checking a radio raises its CheckedChanged
            ' handler, which assigns the same value back. That nested call changes no radio, so it
            ' raises no further event.
            _TipoUsuario = value
            Me.RadioUsuario.Checked = (value = TiposUsuario.Usuario)
            Me.RadioDisenador.Checked = (value = TiposUsuario.Disenador)
            Me.RadioAdministrador.Checked = (value = TiposUsuario.Administrador)
            Select Case Me.TipoUsuario
                Case TiposUsuario.Usuario
                    Me.LabelInfoUsuario.Text = "Un usuario solo tiene acceso a las aplicaciones del repositorio. No puede crear ni modificar catálogos, ni establecer las configuraciones de seguridad."
                    Me.IcoTipoUsuario.Image = BI.Repositorio.Usuario.IcoUsuarioNormal32
                Case TiposUsuario.Disenador
                    Me.LabelInfoUsuario.Text = "Un usuario diseñador de catálogos puede acceder a los catálogos y a las aplicaciones, pero no puede modificar las configuraciones de seguridad (permisos, usuarios, etc.)."
                    Me.IcoTipoUsuario.Image = BI.Repositorio.Usuario.IcoUsuarioDisenador32
                Case Else
                    Me.LabelInfoUsuario.Text = "Un usuario administrador tiene control sobre todos los elementos y configuraciones del repositorio."
                    Me.IcoTipoUsuario.Image = BI.Repositorio.Usuario.IcoUsuarioAdmin32
            End Select
            ActualizarAviso()
        End Set
    End Property


    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        Dim Nombre As String = txtNombre.Text.Trim

        ' Duplicate check, trimmed and case-insensitive, skipping folders, entries marked as
        ' duplicates and this same user. For example, " Ana " clashes with an existing "ANA" but
        ' not with itself when renamed.
        If (From u In Usuario.Repo.Usuarios.TodosLosUsuarios Where Not u.EsCarpeta And Not u.EsDuplicado() And u.Nombre.ToLowerInvariant = txtNombre.Text.Trim.ToLowerInvariant And Not u Is Usuario Select u).ToList.Count <> 0 Then
            UI.Comun.Box.MensajeCritico("Este usuario ya está dado de alta en el sistema.")
            Return False
        Else
            ' Confirmation is checked only for the application's own authentication. With Windows
            ' authentication the password boxes are disabled and not compared.
            If AutentificacionBingo AndAlso txtPassword.Text <> txtConfirmarPassword.Text Then
                Comun.Box.MensajeCritico("Debe confirmar el password.")
                Return False
            End If

            ' Both checks come before any assignment, so a False return leaves the user object
            ' untouched.
            Usuario.EsAutentificacionWindows = Not AutentificacionBingo

            Usuario.Path = Path
            Usuario.EsGrupoDirectorio = EsGrupoDirectorio

            Usuario.Nombre = Nombre
            ' Runs only after either password box was edited. A user opened and accepted untouched
            ' keeps the password already stored.
            If HaCambiadoPassword Then
                Usuario.EstablecerPassword(txtPassword.Text)
            End If

            Usuario.DebeCambiarPassword = Me.CheckDebeCambiar.Checked
            Usuario.PermitirPasswordNulo = Me.CheckPermitirNulo.Checked
            Usuario.Activo = Not Me.CheckUsuarioDeshabilitado.Checked

            Usuario.Descripcion = Me.txtDescripción.Text
            Usuario.TipoUsuario = Me.TipoUsuario

            Usuario.AplicacionPredeterminada = AplicacionPredeterminada
            Return True
        End If


    End Function

    Dim _AplicacionPredeterminada As BI.Aplicaciones.Aplicacion
    Public Property AplicacionPredeterminada As Sydadex.BI.Aplicaciones.Aplicacion
        Set(ByVal value As BI.Aplicaciones.Aplicacion)
            _AplicacionPredeterminada = value
            ' A null application shows an empty box. ActualizarAviso treats it as having no
            ' default application.
            If value Is Nothing Then
                txtElementoPredetemrinado.Text = ""
            Else
                txtElementoPredetemrinado.Text = value.Nombre
            End If
        End Set
        Get
            Return _AplicacionPredeterminada
        End Get
    End Property

    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar

    End Sub

    Private Sub txtPassword_TextChanged(sender As Object, e As System.EventArgs) Handles txtPassword.TextChanged
        HaCambiadoPassword = True
    End Sub

    Private Sub txtConfirmarPassword_TextChanged(sender As Object, e As System.EventArgs) Handles txtConfirmarPassword.TextChanged
        HaCambiadoPassword = True
    End Sub

    Private Sub GroupBox3_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox3.Enter

    End Sub


    Private Sub btnPredeterminado_Click(sender As System.Object, e As System.EventArgs) Handles btnAplicacionPredeterminada.Click
        Dim Repo As BI.Repositorio.Repo = Usuario.Repo
        Dim sel As New Comun.Seleccionador(Sydadex.BI.Aplicaciones.Aplicacion.TB)
        sel.FijarTitulos("Aplicaciones", "Seleccione la aplicación predeterminada para este usuario o grupo")
        ' Passes the repository's applications and the current default. The property is replaced
        ' only when the selector returns True.
        If sel.SeleccionarDeLista(Repo.Aplicaciones, AplicacionPredeterminada) Then
            AplicacionPredeterminada = sel.ElementoSeleccionado
        End If
        ActualizarAviso()
    End Sub

    Private Sub btnSeleccionarUsuario_Click(sender As Object, e As System.EventArgs) Handles btnSeleccionarUsuario.Click

        ' The wait cursor stays on until the directory dialog closes.
        Me.Cursor = Cursors.WaitCursor

        Dim rutaRaiz As String = UI.Comun.DirectorioAD.Raiz

        Using frmSLDAP As New FrmSeleccionarLDAP(rutaRaiz)
            frmSLDAP.ShowDialog()
            Me.Cursor = Cursors.Default
            ' An empty path means nothing was chosen. Path, name and group flag are then left as
            ' they were.
            If frmSLDAP.PathSeleccionado <> "" Then
                Me.Path = frmSLDAP.PathSeleccionado

                Using user As New Comun.UsuarioAD(frmSLDAP.PathSeleccionado)
                    ' The name comes from the directory account's logon name, and the group flag
                    ' from the account itself.
                    txtNombre.Text = user.UsuarioLogOn
                    Me.EsGrupoDirectorio = user.EsGrupo
                End Using
            End If
        End Using

    End Sub
    Dim _EsGrupoDirectorio As Boolean
    Public Property EsGrupoDirectorio As Boolean
        Get
            Return _EsGrupoDirectorio
        End Get
        Set(value As Boolean)
            _EsGrupoDirectorio = value
        End Set
    End Property
    Public Property AutentificacionBingo As Boolean
        Get
            ' No backing field: the value is read straight from the radio button, so it always
            ' matches what the dialog shows.
            Return Me.RadioBNG.Checked
        End Get
        Set(value As Boolean)
            Me.RadioBNG.Checked = value
            Me.RadioWin.Checked = Not value
            ' The directory picker is available only for Windows authentication. The password
            ' boxes and password options are available only for the application's own
            ' authentication.
            Me.btnSeleccionarUsuario.Enabled = Not value

            Me.txtConfirmarPassword.Enabled = value
            Me.txtPassword.Enabled = value
            Me.lblConfirmarContrasenya.Enabled = value
            Me.lblContasenya.Enabled = value
            Me.CheckDebeCambiar.Enabled = value
            Me.CheckPermitirNulo.Enabled = value
        End Set
    End Property

    Private Sub RadioBNG_Click(sender As Object, e As System.EventArgs) Handles RadioBNG.Click
        AutentificacionBingo = True
    End Sub

    Private Sub RadioWin_Click(sender As System.Object, e As System.EventArgs) Handles RadioWin.Click
        Me.AutentificacionBingo = False
    End Sub

    Private Sub RadioUsuario_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioUsuario.CheckedChanged
        ' Only the radio that becomes checked acts. The radio that is being unchecked also raises
        ' CheckedChanged but does nothing.
        If Me.RadioUsuario.Checked Then
            Me.TipoUsuario = BI.Repositorio.TiposUsuario.Usuario
        End If
    End Sub

    Private Sub RadioDisenador_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioDisenador.CheckedChanged
        If Me.RadioDisenador.Checked Then
            Me.TipoUsuario = BI.Repositorio.TiposUsuario.Disenador
        End If
    End Sub

    Private Sub RadioAdministrador_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioAdministrador.CheckedChanged
        If Me.RadioAdministrador.Checked Then
            Me.TipoUsuario = BI.Repositorio.TiposUsuario.Administrador
        End If

    End Sub

    Private Sub txtPath_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub CheckUsuarioDeshabilitado_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckUsuarioDeshabilitado.CheckedChanged
        ActualizarAviso()
    End Sub

    ''' <summary>
    ''' Picks one warning in order of priority: a disabled account, then no default application,
    ''' then a default application with no catalog. The last check is skipped for administrators.
    ''' For example, an active administrator whose default application has a null Catalogo gets no
    ''' warning.
    ''' </summary>
    Public Sub ActualizarAviso()
        Dim AvisoUsuarioInactivo As String = "Este usuario no tiene acceso al sistema porque tiene la cuenta deshabilitada."
        Dim AvisoSinPredeterminada As String = "Este usuario no tiene ninguna aplicación predeterminada."
        Dim AvisoNoAccesoAlCatalogoPredeterminada As String = "Este usuario no tiene acceso al catálogo de su aplicación predeterminada."

        Dim Aviso As String = String.Empty
        If CheckUsuarioDeshabilitado.Checked Then
            Aviso = AvisoUsuarioInactivo
        Else
            If Me.TipoUsuario = TiposUsuario.Administrador Then
                If AplicacionPredeterminada Is Nothing Then Aviso = AvisoSinPredeterminada
            Else
                If AplicacionPredeterminada Is Nothing Then
                    Aviso = AvisoSinPredeterminada
                Else
                    If AplicacionPredeterminada.Catalogo Is Nothing Then
                        Aviso = AvisoNoAccesoAlCatalogoPredeterminada
                    End If
                End If
            End If
        End If

        Me.txtAviso.Text = Aviso
        ' The warning panel is shown only when some warning was chosen.
        Me.pUsuarioInactivo.Visible = (Aviso <> String.Empty)
    End Sub


End Class
End Namespace
