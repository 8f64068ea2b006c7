' Runs a list of Excel queries one after another in a progress dialog and writes each result back
' to its query. The constructor builds one task per query, in list order, and binds the tasks to
' the grid. Ejecutar starts the first waiting task, and each TareaFinalizada event, or the
' one-second timer as a fallback, starts the next one found by Siguiente. When no task is waiting,
' EmpezarSiguiente copies duration, row count and table back and closes the form. Cancelado is
' shared by the close handler, the finish handler and the timer, and stops new tasks from
' starting.
Imports Sydadex.BI.Consultas
Imports System.Data
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Core

Public Class frmActualizarConsultas
    ''' <summary>
    ''' Kept in step with Tareas, so the item at index i in each list belongs together;
    ''' EmpezarSiguiente relies on this.
    ''' </summary>
    Private Lista As List(Of ConsultaExcel)

    Private Tareas As New List(Of TareaQuery)
    Private WithEvents Temp As New Timer
    Private silencioso As Boolean

    Public Sub New(miLista As List(Of ConsultaExcel))
        Me.New(miLista, False)
    End Sub

    Public Sub New(ByVal miLista As List(Of ConsultaExcel), silencio As Boolean)

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        Me.silencioso = silencio
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Lista = miLista
        For Each Consulta In Lista
            Dim Tarea = Consulta.Consulta.NuevaTareaQuery
            ' Carries the previous run time so TareaEmpezada can show it, where -1 means the query
            ' never ran.
            Tarea.Intervalo.DuracionUltimaEjecucion = Consulta.SegundosUltimaEjecucion
            Tareas.Add(Tarea)
            Consulta.Metahoja.ConsultasEjecutadas.Add(Tarea)
        Next

        ' A single task has no steps to count, so the bar only animates; otherwise it moves one
        ' block per finished task.
        If Tareas.Count = 1 Then
            ProgressBar1.Style = ProgressBarStyle.Marquee

        Else
            ProgressBar1.Style = ProgressBarStyle.Blocks
            ProgressBar1.Maximum = Tareas.Count
            ProgressBar1.Value = 0
        End If

        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        colIcono.DataPropertyName = "Icono16"
        colConsulta.DataPropertyName = "Nombre"
        Dim ColumnaIntervalo = New Sydadex.UI.Controles.DataGridViewIntervaloColumn
        ColumnaIntervalo.HeaderText = "Duración"
        ColumnaIntervalo.DataPropertyName = "Intervalo"
        DataGridView1.Columns.Add(ColumnaIntervalo)
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = Tareas
        Temp.Interval = 1000
        Temp.Start()
    End Sub

    ''' <summary>
    ''' The task now running, declared WithEvents so that reassigning it moves the started and
    ''' finished handlers to the new task.
    ''' </summary>
    Private WithEvents TareaEjecucion As TareaBase

    Public Sub Ejecutar()
        TareaEjecucion = Siguiente
        TareaEjecucion.EmpezarEjecucion()
        If Not silencioso Then
            Me.ShowDialog()
        Else
            ' Silent mode waits at most 60 one-second sleeps for Cerrado to be set, then returns
            ' either way.
            Dim contador = 60
            While Not Cerrado And Not contador = 0
                contador -= 1
                System.Threading.Thread.Sleep(1000)
            End While
        End If
    End Sub

    ''' <summary>
    ''' Returns the first task still waiting, in list order, or Nothing once no task is waiting.
    ''' </summary>
    Public Function Siguiente() As TareaBase
        For Each tarea In Tareas
            If tarea.EnEspera Then Return tarea
        Next
        Return Nothing
    End Function

    Private Sub EmpezarSiguiente()
        TareaEjecucion = Siguiente()
        If TareaEjecucion Is Nothing Then
            ' The timer is stopped first, which keeps FormClosing from asking to cancel when
            ' Me.Close runs below, since that prompt requires Temp.Enabled.
            Temp.Stop()
            lblTexto.Text = "Actualizando Excel..."
            Me.Refresh()
            For Each Consulta In Lista
                Dim Tarea = Tareas(Lista.IndexOf(Consulta))
                Consulta.SegundosUltimaEjecucion = Tarea.Intervalo.Duracion
                ' When a task produced no table, the row count keeps its old value, while Tabla is
                ' still overwritten, even with Nothing.
                If Tarea.DataTable IsNot Nothing Then
                    Consulta.NumRegistrosUltimaEjecucion = Tarea.DataTable.Rows.Count
                End If
                Consulta.Tabla = Tarea.DataTable
            Next
            Cerrado = True
            Me.Close()
        Else
            TareaEjecucion.EmpezarEjecucion()
        End If
    End Sub

    Private Sub TareaEjecucion_TareaEmpezada() Handles TareaEjecucion.TareaEmpezada
        lblTexto.Text = String.Format("Actualizando consulta {0} de {1}...", Tareas.IndexOf(TareaEjecucion) + 1, Tareas.Count)
        Dim UltimaEjecucion = TareaEjecucion.Intervalo.DuracionUltimaEjecucion
        If UltimaEjecucion = -1 Then
            lblUltimaEjecucion.Text = "Esta consulta nunca se ha ejecutdo."
        Else
            ' For example, 75 seconds shows as 00:01:15.
            Dim Tm As TimeSpan = TimeSpan.FromSeconds(CDbl(UltimaEjecucion))
            lblUltimaEjecucion.Text = String.Format("Tiempo de espera en la última ejecución: {0}", Tm.ToString)
        End If

        Me.Refresh()
    End Sub

    Private Sub Tarea_TareaFinalizada() Handles TareaEjecucion.TareaFinalizada
        ProgressBar1.Value += 1
        TareaEjecucion = Nothing
        If Not Cancelado Then EmpezarSiguiente()
    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        If DataGridView1.SelectedRows.Count > 0 Then
            Seleccionador.VerTareaQuery(DataGridView1.SelectedRows(0).DataBoundItem)
        End If
    End Sub

    Private Sub Temp_Tick(sender As Object, e As EventArgs) Handles Temp.Tick
        DataGridView1.Refresh()
        If Not TareaEjecucion Is Nothing Then TareaEjecucion.ActualizarEstado()
        ' A fallback that starts the next task if nothing is running after a finish event.
        If TareaEjecucion Is Nothing And Not Cancelado Then EmpezarSiguiente()
    End Sub

    Private Cerrado As Boolean
    Private Cancelado As Boolean
    Private Sub frmEspera_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing And Temp.Enabled Then
            ' Set before the message box so the timer and finish handler start no new task while
            ' it is open, and reset if the user declines.
            Cancelado = True
            If MsgBox("¿Desea cancelar las consultas en ejecución?", vbQuestion + vbYesNo, "Interrumpir consultas") = MsgBoxResult.Yes Then
                Temp.Stop()
                e.Cancel = False
            Else
                Cancelado = False
                e.Cancel = True
            End If

        End If
    End Sub
End Class
