Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Recursos
<attBingoForm(TiposBase.TablasReal, "Tabla real", "Esta ventana muestra la estructura de la tabla según informa el proveedor de datos.")> _
Friend Class FrmTablaReal
    Implements IBingoForm

    ''' <summary>
    ''' tr and tr.DatabaseReal must not be Nothing; their fields are read before any check.
    ''' </summary>
    Public Sub New(ByVal tr As TablaReal)
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        Me.txtCatalogo.Text = tr.DatabaseReal.NombreCatalogo
        Me.txtEsquema.Text = tr.NombreEsquema
        Me.txtTabla.Text = tr.NombreTabla
        Me.txtTipo.Text = tr.TipoTabla

        ' VB string = treats Nothing as empty, so a missing catalog or schema also disables its
        ' box.
        If tr.DatabaseReal.NombreCatalogo = String.Empty Then
            Me.txtCatalogo.Enabled = False
        End If
        If tr.NombreEsquema = String.Empty Then
            Me.txtEsquema.Enabled = False
        End If

        ' Copied cells include column headers, so pasted structure stays labelled.
        Me.dgResultado.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgResultado.DataSource = tr.EstructuraDataTable

    End Sub

    ''' <summary>
    ''' La acción Aceptar que debe tomar el contenedor del formulario
    ''' </summary>
    ''' <returns>"Verdadero" sí y sólo sí esta contole ha cumplido con los criterios necesarios para guardar los datos</returns>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        ' Always True: the panel edits nothing, so there is nothing to validate.
        Return True
    End Function

    ''' <summary>
    ''' La acción Cancelar que debe tomar el contenedor del formulario
    ''' </summary>
    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Private Sub KryptonLabel3_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles KryptonLabel3.Paint, KryptonLabel4.Paint

    End Sub
End Class
End Namespace
