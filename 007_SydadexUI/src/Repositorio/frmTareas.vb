' Shows the background tasks of a TareasPoolCollection in a grid, with labels for the number
' running and the concurrent-job limit. The constructor binds the grid once, and afterwards each
' TareasCambiadas event from the collection refreshes the labels and, while the form is visible,
' rebinds the grid. Clearing detaches the grid first, removes finished tasks, rebinds and forces a
' garbage collection. Double-clicking a row opens a viewer chosen by the task's type.
Imports Sydadex.BI.Consultas
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Core

Namespace Repositorio
<attBingoForm(TiposBase.Tareas, "Tareas", "Estas son las tareas planificadas para ejecutarse en segundo plano.", FormBorderStyle.Sizable, MsgBoxStyle.OkOnly)> Partial Friend Class frmTareas : Implements IBingoForm
#Region "Declaraciones"
    Dim WithEvents Tareas As TareasPoolCollection
    Private WithEvents tssConcurrentes As New System.Windows.Forms.ToolStripButton
    Dim NuevaTarea As TareaBase
#End Region

#Region "Constructores"
    Sub New(ByVal misTareas As TareasPoolCollection)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' With no collection the form keeps its designer state: nothing is bound and the extra
        ' status button is not added.
        If misTareas IsNot Nothing Then
            Tareas = misTareas
            StatusStrip2.Items.Add(tssConcurrentes)
            colIcono.DataPropertyName = "Icono16"
            colNombre.DataPropertyName = "Nombre"
            colHora.DataPropertyName = "FechaInicio"
            colDuracion.DataPropertyName = "Duracion"

            ' Only the four designer columns, mapped above to task properties, are shown.
            DataGridView1.AutoGenerateColumns = False
            ReBind()
            ActualizarEstado()
        End If

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
#End Region

#Region "Procedimientos públicos"

    Public Sub ActualizarEstado() Handles Tareas.TareasCambiadas

        lblEstado.Text = String.Format("{0} tareas en ejecución", Tareas.NumTareasEnEjecucion)
        tssConcurrentes.Text = String.Format("Trabajos concurrentes: {0}", Tareas.TrabajosConcurrentes)
        ' During a clear the DataSource is Nothing, so change events raised then update the labels
        ' without rebinding.
        If Me.Visible And DataGridView1.DataSource IsNot Nothing Then ReBind()
    End Sub

    Sub ReBind()

        ' Reassigning the collection makes the grid read the current task list again, and sorting
        ' is re-enabled on every column after each bind.
        DataGridView1.DataSource = Tareas
        Try


            DataGridView1.Refresh()
            
            For Each col As DataGridViewColumn In Me.DataGridView1.Columns
                col.SortMode = DataGridViewColumnSortMode.Automatic
            Next
        Catch ex As Exception
            MensajeCritico(ex.Message)
        End Try
    End Sub

#End Region

#Region "Procedimientos privados"

    Private Sub btnActualizar_Click(sender As System.Object, e As System.EventArgs) Handles btnActualizar.Click
        ReBind()
    End Sub

    Private Sub btnLimpiar_Click(sender As System.Object, e As System.EventArgs) Handles btnLimpiar.Click
        ' The grid is detached before tasks are removed and bound again once the list is cleared.
        DataGridView1.DataSource = Nothing
        Tareas.LimpiarTareasEjecutadas()
        ReBind()
        ' A full collection runs, and the handler waits for pending finalizers before it returns.
        GC.Collect()
        GC.WaitForFullGCComplete()
        GC.WaitForPendingFinalizers()

    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As System.EventArgs) Handles DataGridView1.DoubleClick
        Dim miTarea As TareaBase
        If DataGridView1.SelectedRows.Count > 0 Then
            miTarea = DataGridView1.SelectedRows(0).DataBoundItem

            ' TypeOf also matches subclasses of TareaCubo, but only the exact type TareaQuery is
            ' matched; other task types open nothing.
            If TypeOf miTarea Is TareaCubo Then
                Seleccionador.VerTareaCubo(miTarea)
            ElseIf miTarea.GetType Is GetType(TareaQuery) Then
                Seleccionador.VerTareaQuery(miTarea)
            End If
        End If
    End Sub

#End Region

#Region "Interface IBingoForm"
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar


        ' The form has nothing to confirm, so accepting always succeeds.
        Return True

    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar


    End Sub
#End Region

    Private Sub tssServidor_ButtonClick(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub tssConcurrentes_Click(sender As System.Object, e As System.EventArgs) Handles tssConcurrentes.Click
        Try
            Tareas.TrabajosConcurrentes = InputBox("Número máximo de trabajos concurrentes:", Tareas.TrabajosConcurrentes)
        Catch ex As Exception
            'Quedarse dónde estaba
        Finally
            ' The Finally block updates the labels whether or not the new limit was accepted.
            ActualizarEstado()
        End Try
    End Sub
    
End Class
End Namespace
