' Lightweight node that only shows a ClaseBase element's name and icon, with no event wiring or
' lazy loading. Children are added explicitly with AgregarHijo, and selection searches the subtree
' recursively.
Imports Sydadex.BI.Core

Namespace Controles
Friend Class BingoTreeNodeSimple
    Inherits ComponentFactory.Krypton.Toolkit.KryptonTreeNode

    Private _Elemento As ClaseBase

    Public Property Elemento As ClaseBase
        Get
            Return _Elemento
        End Get
        Set(value As ClaseBase)
            _Elemento = value
        End Set
    End Property

    Public Sub New(e As ClaseBase)
        Elemento = e
        Me.Text = Elemento.Nombre
        Me.ImageIndex = CType(Elemento.Repo.UI, Repositorio.UIRepo).BuscarImageIndex(Elemento)
        Me.SelectedImageIndex = Me.ImageIndex
    End Sub

    Public Sub AgregarHijo(hijo As ClaseBase)
        Me.Nodes.Add(New BingoTreeNodeSimple(hijo))
    End Sub

    Public Sub SeleccionarNodoOSubnodo(elementoSeleccionado As ClaseBase)
        If Elemento Is elementoSeleccionado Then
            TreeView.SelectedNode = Me
        Else
            ' The search keeps going after a match, so a later node with the same element would
            ' take the selection. Every child must be a BingoTreeNodeSimple for the cast to
            ' succeed.
            For Each nodo As BingoTreeNodeSimple In Nodes
                nodo.SeleccionarNodoOSubnodo(elementoSeleccionado)
            Next
        End If
    End Sub
End Class
End Namespace
