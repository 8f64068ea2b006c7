' Dialog for editing a Permiso. Load copies the object's user, comment and default profile into
' the form through the Usuario and PerfilPredeterminado properties, whose setters keep the text
' box and radio buttons in step. The user button and the radio handlers change only these
' form-side values. Aceptar checks that a user is set and only then writes all three back, so the
' Permiso changes only when Aceptar succeeds.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Repositorio
    <attBingoForm(TiposBase.Permiso, "Permiso", "Un permiso determina el tipo de acceso que puede tener un usuario o grupo de usuarios sobre un elemento seguro.", FormBorderStyle.Fixed3D)> _
    Partial Friend Class FrmPermiso
        Implements IBingoForm

        ''' <summary>
        ''' The permission being edited. Load and btnUsuario_Click read it, and only Aceptar writes
        ''' to it.
        ''' </summary>
        Dim Permiso As Permiso

        Sub New(miPermiso As Permiso)
            InitializeComponent()
            Permiso = miPermiso
        End Sub

        Private Sub frmPermiso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            ' Going through the properties rather than the backing fields makes their setters fill
            ' txtUsuario and check the matching radio button.
            Usuario = Permiso.Usuario
            txtComentario.Text = Permiso.Comentario
            Me.PerfilPredeterminado = Permiso.PerfilPredeterminado
        End Sub

        Private _Usuario As Sydadex.BI.Repositorio.Usuario
        Property Usuario() As Sydadex.BI.Repositorio.Usuario
            Get
                Return _Usuario
            End Get
            Set(ByVal value As Sydadex.BI.Repositorio.Usuario)
                _Usuario = value
                ' When no user is set, the text box is blanked; Aceptar will then refuse to save.
                If value Is Nothing Then
                    txtUsuario.Text = ""
                Else
                    txtUsuario.Text = Usuario.Nombre
                End If
            End Set
        End Property

        Private _PerfilPredeterminado As PerfilesPredeterminados
        Property PerfilPredeterminado() As PerfilesPredeterminados
            Get
                Return _PerfilPredeterminado
            End Get
            Set(ByVal value As PerfilesPredeterminados)
                _PerfilPredeterminado = value
                ' Each known value checks its radio button and stops. Any other value is still
                ' stored and written back by Aceptar, but leaves the radios unchanged.
                If value = PerfilesPredeterminados.ControlTotal Then
                    RadioControlTotal.Checked = True
                    Exit Property
                End If
                If value = PerfilesPredeterminados.SoloLectura Then
                    RadioSoloLectura.Checked = True
                    Exit Property
                End If
                If value = PerfilesPredeterminados.Oculto Then
                    RadioSinAcceso.Checked = True
                End If
            End Set
        End Property

        ''' <summary>
        ''' Valida y guarda los datos del permiso
        ''' </summary>
        ''' <returns>
        ''' Valor de retorno: se ha seleccionado o editado
        ''' un permiso correctamente.
        ''' </returns>
        Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
            ' Validation runs before any assignment, so a rejected dialog leaves the Permiso
            ' unchanged.
            If Usuario Is Nothing Then
                BoxBI.MensajeInfo("Debe seleccionar un usuario o un grupo de usuarios.")
                Return False
            End If
            Permiso.Usuario = Usuario
            Permiso.Comentario = txtComentario.Text
            Permiso.PerfilPredeterminado = PerfilPredeterminado
            Return True
        End Function

        ''' <summary>
        ''' Se ha cancelado la operación de edición
        ''' </summary>
        Public Sub Cancelar() Implements IBingoForm.Cancelar
        End Sub

        Private Sub btnUsuario_Click(sender As System.Object, e As System.EventArgs) Handles btnUsuario.Click
            Dim R = Permiso.Repo
            Dim s = New Seleccionador(TiposBase.Usuario)
            s.FijarTitulos("Usuarios", "Seleccione un usuario de la siguiente lista")
            ' The selector gets the repository's user list and the current user. Only a confirmed
            ' choice replaces Usuario, and its setter refreshes the text box.
            If s.Seleccionar(R.Usuarios, Usuario) Then
                Usuario = DirectCast(s.ElementoSeleccionado, Object)
            End If
        End Sub

        Private Sub RadioControlTotal_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioControlTotal.CheckedChanged
            ' The event also fires for the button being unchecked, so the Checked test skips it.
            ' Setting the property re-checks a button that is already checked, so no new event
            ' fires and nothing loops.
            If RadioControlTotal.Checked Then PerfilPredeterminado = PerfilesPredeterminados.ControlTotal
        End Sub

        Private Sub RadioSoloLectura_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioSoloLectura.CheckedChanged
            If RadioSoloLectura.Checked Then PerfilPredeterminado = PerfilesPredeterminados.SoloLectura
        End Sub

        Private Sub RadioSinAcceso_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioSinAcceso.CheckedChanged
            If RadioSinAcceso.Checked Then PerfilPredeterminado = PerfilesPredeterminados.Oculto
        End Sub
    End Class
End Namespace
