Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports ComponentFactory.Krypton.Toolkit

Namespace Repositorio
''' <summary>Nombre y descripción de un grupo de usuarios.</summary>
<attBingoForm(TiposBase.Usuario, "Grupo de usuarios", "Defina el nombre y la descripción de este grupo.", FormBorderStyle.Fixed3D)> _
Friend Class FrmGrupoUsuarios
    Inherits UserControl
    Implements IBingoForm

    ''' <summary>
    ''' Written only in Aceptar; Cancelar leaves it unchanged.
    ''' </summary>
    Private ReadOnly Grupo As BI.Repositorio.Usuario
    Private ReadOnly txtNombre As New KryptonTextBox With {.Dock = DockStyle.Top}
    Private ReadOnly txtDescripcion As New KryptonTextBox With {.Dock = DockStyle.Fill, .Multiline = True}

    Public Sub New(ByVal miGrupo As BI.Repositorio.Usuario)
        If miGrupo Is Nothing Then Throw New ArgumentNullException("miGrupo")
        Grupo = miGrupo
        Size = New Size(400, 200)
        ' Top-docked controls added later are placed nearer the top. Adding them in reverse
        ' therefore shows, from the top: the Nombre label, the name box, the Descripción label,
        ' and then the description box filling the rest.
        Controls.Add(txtDescripcion)
        Controls.Add(New KryptonLabel With {.Text = "Descripción", .Dock = DockStyle.Top})
        Controls.Add(txtNombre)
        Controls.Add(New KryptonLabel With {.Text = "Nombre", .Dock = DockStyle.Top})
        txtNombre.Text = Grupo.Nombre
        txtDescripcion.Text = Grupo.Descripcion
    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        ' A name made only of spaces is rejected, but a valid name is saved untrimmed.
        If txtNombre.Text.Trim = String.Empty Then
            Box.MensajeExclamativo("El nombre del grupo no puede estar vacío.")
            ' Returning False means nothing is written to the group.
            Return False
        End If
        Grupo.Nombre = txtNombre.Text
        Grupo.Descripcion = txtDescripcion.Text
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub
End Class
End Namespace
