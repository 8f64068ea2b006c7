' Lets the user set a new password for a Usuario when the host dialog calls Aceptar. Both boxes
' start with the same placeholder text so that the match check passes. A flag records whether the
' user edited either box, so the password is only replaced after a real edit.
Imports Sydadex.BI.Repositorio

Namespace Repositorio
    
    <Comun.attBingoForm(BI.Core.TiposBase.Usuario, "Cambiar password", "Escriba el nuevo password de este usuario.", FormBorderStyle.Fixed3D)> _
    Friend Class FrmCambiarPassword : Inherits UserControl : Implements Comun.IBingoForm

        Private Usuario As Usuario
        Private HaCambiadoPassword As Boolean = False
        Public Sub New(ByVal miUsuario As Usuario)
            MyBase.New()

            'El Diseñador de Windows Forms requiere esta llamada.
            InitializeComponent()

            'Agregue cualquier inicialización después de la llamada a InitializeComponent()
            Me.Usuario = miUsuario
            ' Setting Text here fires both TextChanged handlers and sets the flag to True.
            Me.txtPassword.Text = "1234512345" ' como sentencia simbolo cualquier password
            Me.txtConfirmarPassword.Text = "1234512345" ' para que pase la validación
            ' Clears the flag set by the assignments above, so that only edits by the user count
            ' as a change.
            Me.HaCambiadoPassword = False
        End Sub
        Private Sub frmCambiarPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
            Me.ParentForm.Text = "Cambiar password (" & Usuario.Nombre & ")"
        End Sub

        Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
            ' Assigning the function name sets the default result, so every path without Return
            ' True gives False.
            aceptar = False

            If Me.txtPassword.Text = Me.txtConfirmarPassword.Text Then
                ' An empty password is refused only when the account does not allow a null
                ' password.
                If Me.txtPassword.Text = "" And Not Me.Usuario.PermitirPasswordNulo Then
                    Comun.Box.MensajeExclamativo("Debe establecer una contraseña para esta cuenta.")
                Else
                    If Me.HaCambiadoPassword Then
                        Me.Usuario.EstablecerPassword(Me.txtPassword.Text)
                    End If
                    ' The must-change flag is cleared even when the password was not edited and
                    ' stays as it was.
                    Usuario.DebeCambiarPassword = False
                    Return True
                End If
            Else
                Comun.Box.MensajeExclamativo("Debe confirmar el password.")
            End If
        End Function
        Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar

        End Sub

        Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
            Me.HaCambiadoPassword = True
        End Sub

        Private Sub txtConfirmarPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfirmarPassword.TextChanged
            Me.HaCambiadoPassword = True
        End Sub
    End Class
End Namespace
