' A dialog for picking a directory user by browsing groups under the root path given to the
' constructor. Load adds a group tree holding the root group and binds the grid to a user table.
' Selecting a tree node refills that table with the group's users. Selecting exactly one row
' enables the button, which publishes that user's path through PathSeleccionado and closes;
' otherwise the property stays empty.
Imports Sydadex.UI.Comun

Namespace Repositorio
Friend Class FrmSeleccionarLDAP

    Private WithEvents Arbol As New Arbol

    Private TablaUsuarios As DataTable
    Dim root As String
    Dim GrupoRaiz As GrupoAD

    Dim UsuarioSeleccionado As String = ""
    Dim _PathSeleccionado As String = ""

    Public Sub New(ByVal miRoot As String)
        InitializeComponent()
        root = miRoot
        tssRoot.Text = root
        GrupoRaiz = New GrupoAD(root)
    End Sub
    Private Sub Form2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Arbol.ImageList = Me.ImageList1
        Arbol.Dock = DockStyle.Fill
        Arbol.LeerTodosLosNodos = False
        Arbol.ComprobarSiTieneHijos = True

        PanelGrupos.Controls.Add(Arbol)

        Arbol.AgregarItem(GrupoRaiz)

        Me.TablaUsuarios = New DataTable()
        TablaUsuarios.Locale = Globalization.CultureInfo.InvariantCulture
        TablaUsuarios.Columns.Add("Usuario")
        TablaUsuarios.Columns.Add("Nombre")
        ' This column holds the UsuarioAD object itself; with AutoGenerateColumns off it is not
        ' displayed, but the selection handler reads it back.
        TablaUsuarios.Columns.Add("UsuarioAD", GetType(UsuarioAD))
        Me.DataGridView1.AutoGenerateColumns = False
        'Establecemos el DataPropertyName para mostrar
        'las propiedades del usuario según nuestro objeto de columnas
        Me.DataGridView1.Columns("Usuario").DataPropertyName = "Usuario"
        Me.DataGridView1.Columns("Nombre").DataPropertyName = "Nombre"
        'Finalmente, asignamos el DataSource del grid a la tabla de usuarios
        Me.DataGridView1.DataSource = TablaUsuarios


    End Sub

    Private Sub Arbol_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles Arbol.AfterSelect
        If Not e.Node Is Nothing Then
            ' Assumes every node is a NodoArbolable wrapping a GrupoAD; any other item type throws
            ' InvalidCastException.
            Dim grupo As GrupoAD = CType(CType(e.Node, NodoArbolable).Item, GrupoAD)

            ' Clearing first keeps only the newly selected group's users in the grid.
            TablaUsuarios.Rows.Clear()
            For Each usuario As UsuarioAD In grupo.UsuariosAD()
                TablaUsuarios.Rows.Add(usuario.Usuario, usuario.Nombre, usuario)
            Next
        End If
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        If DataGridView1.SelectedRows.Count = 1 Then

            Dim user As UsuarioAD = CType(CType(DataGridView1.SelectedRows(0).DataBoundItem, DataRowView).Row("UsuarioAD"), UsuarioAD)
            ' Only buffered here; with zero or several rows selected the button is disabled and
            ' this keeps its previous value.
            UsuarioSeleccionado = user.Path

            btnSeleccionarUsuario.Enabled = True
        Else
            btnSeleccionarUsuario.Enabled = False
        End If
    End Sub

    Public ReadOnly Property PathSeleccionado() As String
        Get
            Return _PathSeleccionado
        End Get
    End Property

    Private Sub btnSeleccionarUsuario_Click(sender As Object, e As EventArgs) Handles btnSeleccionarUsuario.Click
        ' Copied only on this click, so closing the form any other way leaves PathSeleccionado
        ' empty.
        _PathSeleccionado = UsuarioSeleccionado
        Me.Close()
    End Sub
End Class
End Namespace
