' Edits one Servidor connection definition inside a host that drives the form through IBingoForm.
' The constructor copies the Servidor's fields into the controls, then uses the technology's
' connection-string template to decide which authentication options and credential boxes are
' usable. Every input change calls ActualizarTextos, which rebuilds the derived name and
' connection string and resets which controls are enabled. GuardarCambios writes the controls back
' into the Servidor; Aceptar, the test button and the table browser all call it before testing the
' connection. The Cargado flag separates loading from user edits, so the local-connection warning
' appears only after construction.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Recursos
Imports Sydadex.UI.Comun
Imports Sydadex.Framework.General
Namespace Recursos
<Sydadex.UI.Comun.attBingoForm(TiposBase.Servidor, "Servidor", "Defina las características de esta conexión.", FormBorderStyle.Fixed3D)> Friend Class FrmServidor
    Implements Sydadex.UI.Comun.IBingoForm
    ''' <summary>
    ''' The object passed to the constructor is changed directly by GuardarCambios; no copy is kept
    ''' to restore on cancel.
    ''' </summary>
    Private Servidor As Servidor
    Public Property ExigirTest() As Boolean
    ''' <summary>
    ''' Stays False while the constructor fills the controls, so setting chkLocal.Checked from the
    ''' Servidor does not show the warning in chkLocal_CheckedChanged.
    ''' </summary>
    Dim Cargado As Boolean = False

    Public Sub New(ByVal miServidor As Servidor, ByVal exigirTestConexion As Boolean)
        Me.InitializeComponent()
        Me.Servidor = miServidor
        Me.ExigirTest = exigirTestConexion

        ' Only technologies whose database is a file keep the file-picker button enabled.
        If Not Me.Servidor.Tecnologia.BaseDatosEsArchivo Then
            Me.btnArchivo.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.False
        End If
        Me.txtNombre.Text = Me.Servidor.Nombre
        Me.checkAutoconnectionstring.Checked = Me.Servidor.AutoConnectionString
        Me.CheckAutonombre.Checked = Me.Servidor.AutoNombre
        Me.txtConnString.Text = Me.Servidor.ConnectionString
        Me.txtUsuario.Text = Me.Servidor.Usuario
        Me.txtPassword.Text = Me.Servidor.Password
        Me.txtServidor.Text = Me.Servidor.NombreServidor
        Me.txtDatabase.Text = Me.Servidor.BaseDeDatos
        ' Setting the radios and text boxes fires their change handlers, which call
        ' ActualizarTextos; with auto-naming or an automatic connection string on, that can
        ' overwrite the name and connection string already set a few lines above.
        Me.TipoAutentificacion = Me.Servidor.TipoAutentificacion
        ' Called again explicitly so the enabled states are applied even if no assignment raised a
        ' change event.
        Me.ActualizarTextos()

        If Me.Servidor.Repo.EsLocal Then
            Me.chkLocal.Visible = False
        Else
            Me.chkLocal.Checked = Me.Servidor.ConectarLocalmente
        End If
        Dim uip As UIProveedor = UIProveedor.Create(Me.Servidor.Tecnologia.TipoProveedor)
        Me.txtProveedor.Text = uip.Nombre
        ' Upper-casing makes the placeholder checks below ignore case.
        Dim connectionstring As String = Me.Servidor.Tecnologia.ConnectionString.ToUpper
        If Not connectionstring.Contains("TIPO_AUTENTIFICACION") Then
            'no es un conector de Windows
            Me.radioWindows.Enabled = False
            Me.radioOtros.Checked = True
        End If
        ' When the template has neither credential placeholder, both credential boxes and
        ' radioOtros are disabled. If the previous check also disabled radioWindows, no radio is
        ' checked.
        If Not connectionstring.Contains("[[USUARIO]]") And Not connectionstring.Contains("[[PASSWORD]]") Then

            Me.radioOtros.Enabled = False
            Me.radioOtros.Checked = False
            Me.txtUsuario.Enabled = False
            ' ActualizarTextos resets these two Enabled values from radioWindows on its next call.
            Me.txtPassword.Enabled = False

        End If

        ' From here on, checking chkLocal asks the user to confirm.
        Cargado = True
    End Sub

    ''' <summary>
    ''' Recomputes the derived fields and enabled states. Each input handler calls it, so it must
    ''' not depend on the order in which changes arrive.
    ''' </summary>
    Public Sub ActualizarTextos()

        If Me.checkAutoconnectionstring.Checked Then
            Dim tipoConectorStr As String = Me.Servidor.Tecnologia.ConnectionString
            Dim bgml As New Sydadex.Framework.General.Bngml(tipoConectorStr)
            ' The template is filled from DocumentoXML, which is built from the current control
            ' values.
            Me.txtConnString.Text = bgml.TransformarXML(Me.DocumentoXML)
        End If

        Me.txtPassword.Enabled = Not Me.radioWindows.Checked
        Me.txtUsuario.Enabled = Not Me.radioWindows.Checked

        If Me.CheckAutonombre.Checked Then
            ' For example, server "srv01" with database "ventas" gives the name "srv01.ventas";
            ' with an empty database the name is just "srv01".
            Me.txtNombre.Text = Me.txtServidor.Text
            If Me.txtDatabase.Text <> "" Then
                Me.txtNombre.Text &= "." & Me.txtDatabase.Text
            End If
        End If

        Me.txtNombre.Enabled = Not Me.CheckAutonombre.Checked
        Me.txtConnString.Enabled = Not Me.checkAutoconnectionstring.Checked
        Me.btnConnString.Enabled = Not Me.checkAutoconnectionstring.Checked
    End Sub

    ''' <summary>
    ''' Builds a ROOT element with one child per connection field, to be consumed by the Bngml
    ''' transformation.
    ''' </summary>
    Friend Function DocumentoXML() As System.Xml.XmlDocument
        Dim docxml As New System.Xml.XmlDocument
        Dim elemento As System.Xml.XmlNode = docxml.CreateElement("ROOT")

        XMLManager.CreaElement(elemento, "SERVIDOR", Me.txtServidor.Text)
        XMLManager.CreaElement(elemento, "DATABASE", Me.txtDatabase.Text)
        ' ToString gives the enum member name, so this is "Windows" or "Otro".
        XMLManager.CreaElement(elemento, "TIPO_AUTENTIFICACION", Me.TipoAutentificacion.ToString)
        XMLManager.CreaElement(elemento, "USUARIO", Me.txtUsuario.Text)
        ' Always writes a fixed mask instead of txtPassword's text, so the generated string never
        ' contains the typed password.
        XMLManager.CreaElement(elemento, "PASSWORD", "**********")

        docxml.AppendChild(elemento)
        Return docxml
    End Function

    Public Sub GuardarCambios()
        Me.Servidor.AutoNombre = Me.CheckAutonombre.Checked
        Me.Servidor.Nombre = Me.txtNombre.Text
        Me.Servidor.ConnectionString = Me.txtConnString.Text
        Me.Servidor.Usuario = Me.txtUsuario.Text
        Me.Servidor.NombreServidor = Me.txtServidor.Text
        Me.Servidor.BaseDeDatos = Me.txtDatabase.Text
        Me.Servidor.Password = Me.txtPassword.Text
        Me.Servidor.AutoConnectionString = Me.checkAutoconnectionstring.Checked
        Me.Servidor.TipoAutentificacion = Me.TipoAutentificacion
        Me.Servidor.Nombre = Me.Servidor.Nombre
        ' chkLocal is hidden for local repositories, so its value is only stored when the
        ' repository is not local.
        If Not Me.Servidor.Repo.EsLocal Then
            Me.Servidor.ConectarLocalmente = Me.ConectarLocalmente
        End If
    End Sub


    ''' <summary>
    ''' Rejects a blank or whitespace-only server. With ExigirTest set, it saves and tests first,
    ''' and only a result with EsInfo counts as success. The result goes into the function-name
    ''' variable, and a successful result saves the controls once more.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        If Me.txtServidor.Text.Trim = String.Empty Then
            Box.MensajeExclamativo("Debe especificar el nombre o IP del servidor de datos.")
            Return False
        ElseIf Me.ExigirTest Then
            ' ParentForm is Nothing when the form is not hosted inside another form, so the cursor
            ' change is skipped.
            If Me.ParentForm IsNot Nothing Then
                Me.ParentForm.Cursor = System.Windows.Forms.Cursors.WaitCursor
            End If
            Me.GuardarCambios()
            Dim msg As SydadexMensaje = Me.Servidor.TestConexion
            If msg.EsInfo Then
                'ok
                Aceptar = True
            Else
                Dim sb As New System.Text.StringBuilder
                sb.AppendLine("Ha ocurrido un error al intentar establecer la conexión con el servidor de datos.")
                sb.AppendLine()
                sb.AppendLine(msg.Mensaje)
                Box.MensajeExclamativo(sb.ToString)
                Aceptar = False
            End If
            If Me.ParentForm IsNot Nothing Then
                Me.ParentForm.Cursor = System.Windows.Forms.Cursors.Default
            End If
        Else
            Aceptar = True
        End If
        If Aceptar = True Then
            Me.GuardarCambios()
        End If
    End Function

    Public Property TipoAutentificacion() As TiposAutentificacion
        Get
            ' Any state where radioWindows is unchecked, including neither radio checked, reports
            ' Otro.
            If Me.radioWindows.Checked Then Return TiposAutentificacion.Windows
            Return TiposAutentificacion.Otro
        End Get
        Set(ByVal value As TiposAutentificacion)
            ' Any value other than Windows selects radioOtros.
            If value = TiposAutentificacion.Windows Then
                Me.radioWindows.Checked = True
            Else
                Me.radioOtros.Checked = True
            End If
        End Set
    End Property

    Private Sub txtServidor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServidor.TextChanged
        Me.ActualizarTextos()
    End Sub

    Private Sub txtUsuario_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsuario.TextChanged
        Me.ActualizarTextos()
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        Me.ActualizarTextos()
    End Sub

    Private Sub txtEsquema_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatabase.TextChanged
        Me.ActualizarTextos()
    End Sub

    Private Sub comboTec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ActualizarTextos()
    End Sub

    Private Sub radioOtros_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioOtros.CheckedChanged
        Me.ActualizarTextos()
    End Sub

    Private Sub radioWindows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioWindows.CheckedChanged
        Me.ActualizarTextos()
    End Sub

    ''' <summary>
    ''' Both test buttons share this handler. Saving first makes TestConexion use the values
    ''' currently on screen.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click, btnTest2.Click
        Me.Cursor = Cursors.WaitCursor
        Me.GuardarCambios()
        Box.Mensaje(Me.Servidor.TestConexion)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CheckAutonombre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAutonombre.CheckedChanged
        Me.ActualizarTextos()
    End Sub

    Private Sub checkAutoconnectionstring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkAutoconnectionstring.CheckedChanged
        Me.ActualizarTextos()
    End Sub

    ''' <summary>
    ''' Does nothing, so values already saved by a test stay in the Servidor.
    ''' </summary>
    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Public Function ConectarLocalmente() As Boolean
        Return Me.chkLocal.Checked
    End Function
    Private Sub chkLocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLocal.CheckedChanged
        If Me.Cargado And Me.chkLocal.Checked Then
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("Si selecciona esta opción el driver de base de datos debe estar instalado en el ordenador de todos los usuarios, y la configuración de red debe permitir la conexión.")
            sb.AppendLine()
            sb.AppendLine("¿Seguro que desea conectarse localmente?")
            ' Setting Checked here raises this handler again. If the user declines, Checked
            ' becomes False and the prompt is skipped. If the user accepts, Checked was already
            ' True, so nothing changes and no event fires.
            Me.chkLocal.Checked = Box.Question(sb.ToString)
        End If
    End Sub

    Private Sub btnArchivo_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnArchivo.Click
        Dim dlg As New OpenFileDialog
        Try
            dlg.CheckFileExists = True
            dlg.Multiselect = False
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Writing the chosen path into txtServidor triggers ActualizarTextos, so the auto
                ' name and connection string follow the file.
                Me.txtServidor.Text = dlg.FileName
            End If
        Catch ex As Exception
            Box.MensajeCritico(ex.Message)
        Finally
            dlg.Dispose()
        End Try
    End Sub

    Private Sub btnActualizarTablas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizarTablas.Click
        Me.Cursor = Cursors.WaitCursor
        Me.GuardarCambios()
        Dim msg As SydadexMensaje = Me.Servidor.TestConexion
        ' The table tree is shown only after a successful test; otherwise the test message itself
        ' is shown.
        If msg.EsInfo Then
            FrmMostrarArbol.Mostrar(Me.Servidor.Databases, "Exploración de tablas y campos", "Se ha podido establecer la conexión. El siguiente listado muestra las tablas disponibles.")
        Else
            Box.Mensaje(msg)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FrmServidor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' A manually written connection string lives on the advanced tab, so that tab opens first.
        If Not Me.Servidor.AutoConnectionString Then
            Me.TabControl1.SelectedPage = Me.TabAvanzado
        End If
    End Sub

    Private Sub btnConnString_Click(sender As Object, e As EventArgs) Handles btnConnString.Click
        Dim uip As UIProveedor = UIProveedor.Create(Me.Servidor.Tecnologia.TipoProveedor)
        Dim cs As String = uip.SeleccionarConnectionString
        ' An empty result means nothing was chosen, and the current connection string is kept.
        If cs <> String.Empty Then
            Me.txtConnString.Text = cs
        End If

    End Sub
End Class
End Namespace
