Imports Sydadex.BI.Core
Imports Sydadex.UI.Controles
Imports Sydadex.UI.Repositorio

Namespace Comun

    ''' <summary>
    ''' Permite seleccionar uno o varios elementos de una lista jerárquica
    ''' </summary>
    ''' <remarks>
    ''' No se deriva de Form o Contol porque según nos situemos incluso en UDIUsuario
    ''' necesitamos ver uno o varios elementos
    ''' </remarks>
    <attBingoForm(TiposBase.Ninguno, "Seleccionar elemento", "Seleccione un elemento de la lista")>
    Friend Partial Class FrmMostrarArbol
        Implements IBingoForm

        Private Sub New(padre As ClaseBase)
            InitializeComponent()

            Dim tree As New BingoTreeView
            tree.NuevoHijo(padre)
            ' Icons are assigned only when the repository has a UI; otherwise the tree shows
            ' without images.
            If Not padre.Repo.UI Is Nothing Then tree.ImageList = CType(padre.Repo.UI, UIRepo).ImageList16

            Panel1.Controls.Add(tree)
            tree.Dock = DockStyle.Fill
        End Sub

        Public Shared Sub Mostrar(padre As ClaseBase, tituloCorto As String, titulo As String)
            ' The constructor is private, so this is the only entry; both controls are disposed
            ' once Abrir returns.
            Using frm As New FrmMostrarArbol(padre)
                Using fb As New FrmBasico(frm, padre)
                    fb.TituloCorto = tituloCorto
                    fb.Titulo = titulo
                    fb.Botones = vbOKOnly
                    fb.Abrir()
                End Using
            End Using
        End Sub

        Public Sub Cancelar() Implements IBingoForm.Cancelar

        End Sub

        ''' <summary>
        ''' The tree is display-only, so there is nothing to validate or undo.
        ''' </summary>
        Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
            Return True
        End Function
    End Class
End Namespace
