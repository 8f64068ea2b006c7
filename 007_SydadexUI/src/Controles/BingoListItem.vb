Imports Sydadex.BI.Core

Namespace Controles
''' <summary>
''' Elemento del modelo dentro de una lista (KryptonListBox, KryptonCheckedListBox): muestra su nombre e
''' icono; en una lista con casillas, Checked es la casilla del propio elemento.
''' </summary>
Friend Class BingoListItem
    Inherits ComponentFactory.Krypton.Toolkit.KryptonListItem

    Private ReadOnly Lista As Control
    Public ReadOnly Property Elemento As ClaseBase

    Public Sub New(ByVal miLista As Control, ByVal miElemento As ClaseBase)
        If miElemento Is Nothing Then Throw New ArgumentNullException("miElemento")
        Lista = miLista
        _Elemento = miElemento
        ShortText = miElemento.Nombre
        LongText = miElemento.Descripcion
        Image = miElemento.Ico16ConFondoTransparente()
        AddHandler miElemento.NombreCambiado, AddressOf NombreCambiado
        AddHandler miElemento.ElementoEliminado, AddressOf ElementoEliminado
    End Sub

    ''' <summary>A deleted element leaves the list, as its node leaves a tree (BingoTreeNode).</summary>
    Private Sub ElementoEliminado(ByVal sender As Object, ByVal e As SydadexEmptyEventArgs)
        CType(Lista, ListBox).Items.Remove(Me)
    End Sub

    ''' <summary>The list shows the element's name as it changes (a new query column is named by its object once that is set).</summary>
    Private Sub NombreCambiado(ByVal sender As Object, ByVal e As SydadexEmptyEventArgs)
        ShortText = Elemento.Nombre
        Lista.Invalidate()
    End Sub

    Public Property Checked As Boolean
        Get
            Dim clb = TryCast(Lista, CheckedListBox)
            If clb Is Nothing Then Return False
            Dim i = clb.Items.IndexOf(Me)
            Return i >= 0 AndAlso clb.GetItemChecked(i)
        End Get
        Set(ByVal value As Boolean)
            Dim clb = TryCast(Lista, CheckedListBox)
            If clb Is Nothing Then Return
            Dim i = clb.Items.IndexOf(Me)
            If i >= 0 Then clb.SetItemChecked(i, value)
        End Set
    End Property
End Class
End Namespace
