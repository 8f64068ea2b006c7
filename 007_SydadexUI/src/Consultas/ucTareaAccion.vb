Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Namespace Consultas
<attBingoForm(TiposBase.TareaAccion, "Acción en base de datos", "Propiedades de esta acción de negocio.")>
Friend Class ucTareaAccion
    Implements IBingoForm

    ''' <summary>
    ''' Copies the action's values into read-only boxes once; later changes to ta are not shown.
    ''' </summary>
    Sub New(ta As TareaAccion)

        ' La llamada es necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        txtNombre.Text = ta.DescripcionCorta
        txtCodigo.Text = ta.Codigo
        txtResultado.Text = ta.Resultado
    End Sub

    ''' <summary>
    ''' Nothing here can be edited, so accepting always succeeds.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function


    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

End Class
End Namespace
