' Edits an Objeto's name and description, and also its hidden flag when its repository's
' OcultarGestionUsuarios is true. The Load handler fills the controls and makes the panel fill its
' container; Aceptar writes the values back.
Imports Sydadex.BI.Core.Repositorios
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos

Namespace Catalogos
<Sydadex.UI.Comun.attBingoForm(TiposBase.CarpetaObjeto, "Carpeta", "Defina el nombre de esta carpeta de objetos.")> _
Friend Class TabCarpetaObjeto
    Implements Sydadex.UI.Comun.IBingoForm
    Dim Objeto As Objeto


    Sub New(ByVal miObjeto As Objeto)
        Objeto = miObjeto
        InitializeComponent()
    End Sub

    Private Sub frmObjeto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Dock = DockStyle.Fill
        txtNombre.Text = Objeto.Nombre
        txtDesc.Text = Objeto.Descripcion

        chkOculto.Checked = Objeto.Ocultado
        ' The checkbox is shown only when OcultarGestionUsuarios is true. Aceptar reads it under
        ' the same test, so a hidden checkbox never changes Ocultado.
        chkOculto.Visible = Objeto.Repo.OcultarGestionUsuarios

    End Sub

    Public Function Aceptar() As Boolean Implements Sydadex.UI.Comun.IBingoForm.Aceptar
        Objeto.Nombre = txtNombre.Text
        Objeto.Descripcion = txtDesc.Text

        If Objeto.Repo.OcultarGestionUsuarios() Then
            Objeto.Ocultado = chkOculto.Checked
        End If

        ' Always returns True, since nothing is validated.
        Return True
    End Function

    Public Sub Cancelar() Implements Sydadex.UI.Comun.IBingoForm.Cancelar

    End Sub
End Class
End Namespace
