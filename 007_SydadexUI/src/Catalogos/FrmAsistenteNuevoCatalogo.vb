' Lets the user start a new catalog either as a plain catalog bound to a chosen server or as a
' cube set up through its properties dialog, both closing the host form on success. The catalog's
' name is blanked on construction and written back only when one of the two paths completes, so
' every cancelled or rejected path leaves Nombre empty.
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Tecnologias

Namespace Catalogos
Friend Class FrmAsistenteNuevoCatalogo
    Dim Catalogo As Catalogo
    Public Sub New(ByVal c As Catalogo)
        If c Is Nothing Then Throw New ArgumentNullException("c")
        InitializeComponent()
        Catalogo = c
        txtNombre.Text = c.Nombre
        ' Cleared after copying to the textbox, so the name returns only through a completed path.
        Catalogo.Nombre = ""

    End Sub


    Private Sub btnCatalogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCatalogo.Click
        Catalogo.EsCubo = False

        Dim S As New Comun.Seleccionador(TiposBase.Departamento)
        If S.SeleccionarServidor(Catalogo.Repo.Tecnologias, Nothing) Then
            Catalogo.Nombre = txtNombre.Text
            Catalogo.Servidor = S.ElementoSeleccionado
            ParentForm.Close()
        End If

    End Sub

    Private Sub btnCubo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCubo.Click
        Catalogo.EsCubo = True
        Catalogo.Nombre = txtNombre.Text
        If Catalogo.UI.AbrirPropiedades Then
            txtNombre.Text = Catalogo.Nombre
            ParentForm.Close()
        Else
            ' A rejected properties dialog blanks the name again, matching Cancelar.
            Catalogo.Nombre = ""
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Cancelar()
    End Sub

    Public Sub Cancelar()
        Catalogo.Nombre = ""
        If ParentForm IsNot Nothing Then ParentForm.Close()
    End Sub
End Class
End Namespace
