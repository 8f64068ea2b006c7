' Hosts a tree of the repository's users and groups and creates new users or groups from it. The
' constructor builds the tree over the given Usuarios collection. It shows each creation button
' only when AutoAcciones grants permission for the matching UIUsuarios action. GrupoSeleccionado
' turns the tree selection into a target group. Each button creates inside that group, or at the
' top level when there is none.
Imports System.Windows.Forms
Imports Sydadex.BI
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports bingoUI = Sydadex.UI.Repositorio

Namespace Repositorio
Friend Class FrmAdminUsuarios
    Implements IBingoForm

    Private Usuarios As BI.Repositorio.Usuarios
    Private tv As Controles.BingoTreeView
    Private UIUsuarios As UIUsuarios
    Public Sub New(ByVal u As BI.Repositorio.Usuarios)
        If u Is Nothing Then
            Throw New ArgumentNullException("u")
        End If
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.Usuarios = u
        ' The tree is built over the whole collection for Usuario elements and docked to fill the
        ' header group's panel.
        Me.tv = New Controles.BingoTreeView(u, Core.TiposBase.Usuario)

        Me.tv.Dock = DockStyle.Fill
        Me.tv.AllowDrop = True
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.tv)
        Me.UIUsuarios = u.UI
        ' Permission is checked once here, so the buttons' visibility does not change while the
        ' form stays open.
        Me.btnNuevoUsuario.Visible = Me.UIUsuarios.AutoAcciones.TengoPermiso(AddressOf Me.UIUsuarios.NuevoUsuario)
        Me.bynNuevoGrupo.Visible = Me.UIUsuarios.AutoAcciones.TengoPermiso(AddressOf Me.UIUsuarios.NuevoGrupo)
    End Sub
    Public Function UsuarioSeleccionado() As BI.Repositorio.Usuario
        ' Only Usuario nodes count; any other selected element type yields Nothing.
        If Me.tv.ElementoSeleccionado IsNot Nothing AndAlso TypeOf (Me.tv.ElementoSeleccionado) Is BI.Repositorio.Usuario Then
            Return Me.tv.ElementoSeleccionado
        Else
            Return Nothing
        End If
    End Function
    Public Function GrupoSeleccionado() As BI.Repositorio.Usuario
        ' A group (EsCarpeta) is its own target. A plain user directly under the root collection
        ' has no group and gives Nothing. Any other user gives its parent group, so a user inside
        ' group G yields G.
        Dim u As BI.Repositorio.Usuario = Me.UsuarioSeleccionado
        If u Is Nothing Then
            Return Nothing
        ElseIf u.EsCarpeta Then
            Return u
        ElseIf u.Padre Is Me.Usuarios Then
            Return Nothing
        Else
            Return u.Padre
        End If
    End Function

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        ' No validation; the form always accepts.
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Private Sub btnNuevoUsuario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNuevoUsuario.Click
        ' Nothing means the new user goes to the root through UIUsuarios; otherwise it is created
        ' through the selected group's UIUsuario.
        If Me.GrupoSeleccionado Is Nothing Then
            Me.UIUsuarios.NuevoUsuario()
        Else
            CType(Me.GrupoSeleccionado.UI, UIUsuario).NuevoUsuario()
        End If
    End Sub

    Private Sub bynNuevoGrupo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bynNuevoGrupo.Click
        If Me.GrupoSeleccionado Is Nothing Then
            Me.UIUsuarios.NuevoGrupo()
        Else
            CType(Me.GrupoSeleccionado.UI, UIUsuario).NuevoGrupo()
        End If
    End Sub
End Class
End Namespace
