' Shows executed queries in a grid, passing Sizable and OkOnly to the form attribute. A duration
' column is added in code. Double-clicking opens the first selected query in FrmVerSql. All column
' property names, including the added column, are set before DataSource so that binding fills
' every column.
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Consultas
<attBingoForm(TiposBase.TareaAccion, "Historial de consultas", "Estas son todas las consultas que se han ejecutado.", FormBorderStyle.Sizable, MsgBoxStyle.OkOnly)>
Friend Class ucTareasQuery
    Implements IBingoForm

    Dim Tareas As List(Of BI.Consultas.TareaQuery)
    Sub New(misTareas As List(Of BI.Consultas.TareaQuery))

        ' La llamada es necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Tareas = misTareas
        colIco.DataPropertyName = "Icono16"
        colDescCorta.DataPropertyName = "Nombre"
        colRegistros.DataPropertyName = "Registros"

        ' The duration column is created here rather than in the designer. A FillWeight of 30 on
        ' it and on the record count makes both narrower than columns left at the default weight
        ' of 100.
        Dim colDuracion As New Sydadex.UI.Controles.DataGridViewIntervaloColumn
        colDuracion.HeaderText = "Duración"
        colDuracion.FillWeight = 30
        colRegistros.FillWeight = 30
        colDuracion.DataPropertyName = "Intervalo"
        ' It is added before binding so that it fills from Intervalo along with the designer
        ' columns.
        dgvQueries.Columns.Add(colDuracion)

        dgvQueries.AutoGenerateColumns = False
        dgvQueries.DataSource = Tareas

    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar

        Return True

    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub


    Private Sub dgvTareas_DoubleClick(sender As Object, e As EventArgs) Handles dgvQueries.DoubleClick
        If dgvQueries.SelectedRows.Count > 0 Then
            Dim ta As BI.Consultas.TareaQuery = dgvQueries.SelectedRows(0).DataBoundItem
            ' Using disposes the viewer form once AbrirFormulario returns.
            Using FrmVerSql As New FrmVerSql(ta)
                UIHelpers.AbrirFormulario(FrmVerSql)
            End Using
        End If
    End Sub

End Class
End Namespace
