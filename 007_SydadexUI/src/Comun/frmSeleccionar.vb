' Hosts a tree of elements inside a generic dialog so the user can pick one, with the tree limited
' to one allowed element type. The tree is built in the constructor but only added to the panel on
' Load. Abrir wraps this form in FrmBasico, passing the first root node's element as parent. On
' accept the tree's current selection is copied into ElementoSeleccionado, while cancel leaves it
' at its earlier value.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Repositorio

Namespace Comun
<attBingoForm(TiposBase.Cualquiera, "Seleccionar elemento", "Seleccione un elemento de la lista")> _
Public Class FrmSeleccionar
    Implements IBingoForm
    Public Sub New(ByVal padre As ClaseBase, ByVal elementoPermitido As TiposBase)
        Me.New(padre, elementoPermitido, False)
    End Sub

    ''' <summary>
    ''' A null parent throws before any tree is created; otherwise the tree is rooted at it and
    ''' fully expanded.
    ''' </summary>
    Public Sub New(ByVal padre As ClaseBase, ByVal elementoPermitido As TiposBase, mostrarOcultos As Boolean)
        InitializeComponent()
        If padre Is Nothing Then Throw New ArgumentNullException(NameOf(padre))

        Me.tv = New Controles.BingoTreeView(elementoPermitido) With {.MostrarOcultos = mostrarOcultos}
        Me.tv.ElementoPadre = padre
        Me.tv.ExpandAll()
    End Sub

    ''' <summary>
    ''' This overload sets no root element and does not expand the tree.
    ''' </summary>
    Public Sub New(ByVal elementoPermitido As TiposBase)
        InitializeComponent()


        Me.tv = New Controles.BingoTreeView(elementoPermitido)
    End Sub
    Public Property PermitirDragDrop As Boolean
        Get
            Return Tv.allowdrop
        End Get
        Set(ByVal value As Boolean)
            Tv.allowdrop = value
        End Set
    End Property

    Public Function Abrir(ByVal tituloCorto As String, ByVal titulo As String, msgBoxStyle As MsgBoxStyle) As Boolean
        Dim padre As ClaseBase = Nothing
        ' With an empty tree padre stays Nothing and the dialog gets no parent element.
        If Me.tv.Nodes.Count <> 0 Then padre = CType(Me.tv.Nodes(0), Controles.BingoTreeNode).Elemento
        Using f As New FrmBasico(Me, padre)
            f.TituloCorto = tituloCorto
            f.Titulo = titulo
            f.Botones = msgBoxStyle
            Return f.Abrir
        End Using
    End Function

    Public Function Abrir(ByVal tituloCorto As String, ByVal titulo As String) As Boolean
        Return Abrir(tituloCorto, titulo, MsgBoxStyle.OkOnly)
    End Function

    Private Sub frmConsulta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Adding the tree here rather than in the constructor means it is docked and focused only
        ' once the form loads.
        Me.Panel1.Controls.Add(Me.tv)
        Me.tv.Dock = DockStyle.Fill
        Me.tv.Focus()
        Me.tv.HideSelection = False
    End Sub

    Friend ReadOnly Property Tree As Controles.BingoTreeView
        Get
            Return Me.tv
        End Get
    End Property

    Private _ElementoSeleccionado As ClaseBase

    Public Property ElementoSeleccionado As ClaseBase
        Get
            Return _ElementoSeleccionado
        End Get
        Set(ByVal value As ClaseBase)
            _ElementoSeleccionado = value
            Me.tv.ElementoSeleccionado = value
            ' Focus moves only when the tree actually took the value, compared by reference, and
            ' that value is not Nothing.
            If Me.tv.ElementoSeleccionado Is value And Me.tv.ElementoSeleccionado IsNot Nothing Then Me.tv.Focus()
        End Set
    End Property

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        ' Always returns True, so acceptance is never refused here.
        Me._ElementoSeleccionado = Me.tv.ElementoSeleccionado
        Return True
    End Function
End Class
End Namespace
