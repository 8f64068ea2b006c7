' Lists business actions in a grid bound to the supplied collection. Double-clicking opens the
' first selected action in a ucTareaAccion detail view through FrmBasico.Abrir. The constructor
' maps each column to a property name before setting DataSource, because columns are not generated
' automatically.
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Consultas
<attBingoForm(TiposBase.TareaAccion, "Acción en base de datos", "Estas son todas las acciones de negocio que están listas para ser procesadas.")>
Friend Class ucTareasAccion
    Implements IBingoForm

    Dim Tareas As List(Of TareaAccion)

    Sub New(misTareas As IEnumerable(Of TareaAccion))

        ' La llamada es necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Tareas = misTareas
        colIco.DataPropertyName = "Icono16"
        colFecha.DataPropertyName = "FechaInicio"
        colDescCorta.DataPropertyName = "DescripcionCorta"
        colResultado.DataPropertyName = "ResultadoCorto"
        ' With auto-generation off, only the designer columns appear, so a property without a
        ' mapped column stays hidden.
        dgvTareas.AutoGenerateColumns = False
        dgvTareas.DataSource = Tareas
    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub


    Private Sub dgvTareas_DoubleClick(sender As Object, e As EventArgs) Handles dgvTareas.DoubleClick
        If dgvTareas.SelectedRows.Count > 0 Then
            Dim ta As TareaAccion = dgvTareas.SelectedRows(0).DataBoundItem
            ' The Using block disposes the detail control as soon as Abrir returns.
            Using ucTareaAccion As New ucTareaAccion(ta)
                FrmBasico.Abrir(ucTareaAccion)
            End Using
        End If
    End Sub
End Class
End Namespace
