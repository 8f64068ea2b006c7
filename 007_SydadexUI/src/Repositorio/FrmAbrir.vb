' Presents the repository's applications or catalogues in a list hosted inside a FrmBasico dialog
' and returns the one the user picks. AbrirAplicacion and AbrirCatalogo share the same steps: set
' TipoElemento, fill the list with allowed elements sorted by name, open the dialog, then read the
' pick through ElementoSeleccionado. Aceptar refuses an empty selection with a message chosen by
' TipoElemento. A double-click routes through the dialog's accept button. The right-click menu is
' built by the selected element's own UI.
Imports Sydadex.BI
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Repositorio

Namespace Repositorio
Friend Class FrmAbrir
    Implements IBingoForm
    Private Repo As Repo
    Public Sub New(ByVal r As Repo)
        InitializeComponent()
        Me.Repo = r
        ' Right-clicks on the list go through miContextMenu_Popup, which fills the menu for the
        ' current selection.
        Me.KryptonListBox1.ContextMenu = Me.miContextMenu
    End Sub
    Public Property TipoElemento As Core.TiposBase
    Public Function AbrirAplicacion() As BI.Aplicaciones.Aplicacion
        ' Set before the dialog opens because Aceptar reads it to word its warning.
        Me.TipoElemento = Core.TiposBase.Aplicacion
        Using f As New FrmBasico(Me)
            f.Text = "Abrir aplicación"
            f.Titulo = "Seleccione la aplicación que desea utilizar."

            ' The query is deferred and only runs in the loop below; elements without
            ' AccesoPermitido never appear.
            Dim q = From a In Me.Repo.Aplicaciones Where a.AccesoPermitido Order By a.Nombre

            Dim objContainer As New Controles.BingoListBox(Me.KryptonListBox1)
            objContainer.ElementoPadre = Me.Repo.Aplicaciones
            ' Cleared first because the same list box can be refilled when this instance is opened
            ' again.
            KryptonListBox1.Items.Clear()
            For Each objElemento In q
                Dim objItem As New Controles.BingoListItem(Me.KryptonListBox1, objElemento)
                Me.KryptonListBox1.Items.Add(objItem)
            Next
            ' The pick is returned only when f.Abrir is True; otherwise Nothing is returned even
            ' if an item is selected.
            If f.Abrir Then
                Return Me.ElementoSeleccionado
            Else
                Return Nothing
            End If
        End Using

    End Function
    Public Function AbrirCatalogo() As BI.Catalogos.Catalogo
        Me.TipoElemento = Core.TiposBase.Catalogo
        Using f As New FrmBasico(Me)
            f.Text = "Abrir catálogo"
            f.Titulo = "Seleccione el catálogo que desea utilizar."

            Dim q = From a In Me.Repo.Catalogos Where a.AccesoPermitido Order By a.Nombre

            Dim objContainer As New Controles.BingoListBox(Me.KryptonListBox1)
            objContainer.ElementoPadre = Me.Repo.Catalogos
            KryptonListBox1.Items.Clear()
            For Each objElemento In q
                Dim objItem As New Controles.BingoListItem(Me.KryptonListBox1, objElemento)
                Me.KryptonListBox1.Items.Add(objItem)
            Next
            If f.Abrir Then
                Return Me.ElementoSeleccionado
            Else
                Return Nothing
            End If
        End Using

    End Function

    Public Function ElementoSeleccionado() As Core.ClaseBase
        ' Exactly one selected item is required; zero or several give Nothing. The cast holds
        ' because the Abrir methods only add BingoListItem objects.
        If Me.KryptonListBox1.SelectedItems.Count = 1 Then
            Return CType(Me.KryptonListBox1.SelectedItems(0), Controles.BingoListItem).Elemento
        Else
            Return Nothing
        End If
    End Function

    Private WithEvents miContextMenu As New ContextMenu

    Private Sub miContextMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles miContextMenu.Popup
        Dim objElemento As BI.Core.ClaseBase = Me.ElementoSeleccionado
        If objElemento IsNot Nothing AndAlso objElemento.UI IsNot Nothing Then
            CType(objElemento.UI, UIBase).AutoAcciones.ShowContextMenu(Me)
        Else
            ' Without a selected element that has a UI, the menu is emptied so items from an
            ' earlier element do not show.
            Me.miContextMenu.MenuItems.Clear()
        End If
    End Sub

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        ' The warning names the element type set by whichever Abrir method opened the dialog.
        If Me.ElementoSeleccionado Is Nothing Then
            If Me.TipoElemento = Core.TiposBase.Aplicacion Then
                Box.MensajeExclamativo("Seleccione una aplicación de la lista.")
            Else
                Box.MensajeExclamativo("Seleccione un catálogo de la lista.")
            End If
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonListBox1.DoubleClick
        If Me.ElementoSeleccionado IsNot Nothing Then
            ' Goes through the dialog's accept handler so the same checks as the button apply; the
            ' cast expects the parent form to be a FrmBasico.
            CType(Me.ParentForm, FrmBasico).btnAceptar_Click(sender, e)
        End If
    End Sub
End Class
End Namespace
