' A Windows form that runs a list of action tasks one after another, showing them in a grid with a
' progress bar and the duration of each task's last run. Clicking the execute button starts a
' one-second timer and the first waiting task. Each TareaFinalizada event advances the bar and
' starts the next waiting task unless Cancelado is set, while every timer tick refreshes the grid
' and polls the current task. When no waiting task remains, the timer stops and the form closes.
' Cancelado starts True and becomes False only once execution begins.
Imports Sydadex.BI.Consultas
Imports Sydadex.UI.Comun
Imports System.Windows.Forms
Imports Sydadex.UI.Controles

Public Class FrmEjecutarAcciones

#Region "Atributos privados y públicos"
    ''' <summary>
    ''' Polls once a second only while tasks run, and its Enabled state also serves as the "running"
    ''' flag checked in FormClosing.
    ''' </summary>
    Private WithEvents Temp As New Timer
#End Region

#Region "Constructor"
    Public Sub New(ByVal misTareas As List(Of TareaAccion))

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        Tareas = misTareas

        ' A single task gives no countable progress, so it gets a marquee; otherwise each finished
        ' task adds one step, up to Tareas.Count.
        If Tareas.Count = 1 Then
            ProgressBar1.Style = ProgressBarStyle.Marquee
        Else
            ProgressBar1.Style = ProgressBarStyle.Blocks
            ProgressBar1.Maximum = Tareas.Count
            ProgressBar1.Value = 0
        End If

        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        colIcono.DataPropertyName = "Icono16"
        colResultado.DataPropertyName = "ResultadoCorto"
        colConsulta.DataPropertyName = "DescripcionCorta"
        Dim Intervalo As New DataGridViewIntervaloColumn
        Intervalo.HeaderText = "Duración"
        Intervalo.DataPropertyName = "Intervalo"
        DataGridView1.Columns.Add(Intervalo)

        ' Turning off auto-generation keeps only the configured columns, each bound to a task
        ' property by name.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = Tareas

        ProgressBar1.Visible = False
        lblUltimaEjecucion.Visible = False
        lblUltimaEjecucion.Text = ""
        lblTexto.Text = "Las siguientes acciones están preparadas para ejecutarse."

    End Sub
#End Region

#Region "Propiedades"
    Private WithEvents TareaEjecucion As TareaBase
    Private Tareas As List(Of TareaAccion)
    Friend Cancelado As Boolean = True
#End Region

#Region "Eventos"
    Private Sub btnEjecutar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEjecutar.Click

        ' The actions are running: another click would find no waiting task.
        btnEjecutar.Enabled = False

        'Start progress bar
        ProgressBar1.Visible = True
        lblUltimaEjecucion.Visible = True
        Temp.Interval = 1000
        Temp.Start()


        Cancelado = False

        'Iniciar ejecución de tareas
        TareaEjecucion = Siguiente()
        TareaEjecucion.EmpezarEjecucion()

    End Sub

    Private Sub TareaEjecucion_TareaEmpezada() Handles TareaEjecucion.TareaEmpezada
        ' IndexOf is zero-based, so the second of three tasks shows "2 de 3".
        lblTexto.Text = $"Ejecutando acción {Tareas.IndexOf(CType(TareaEjecucion, TareaAccion)) + 1} de {Tareas.Count}..."

        'Actualizar intervalos de estimación
        Dim duracion_segundos = TareaEjecucion.Intervalo.DuracionUltimaEjecucion
        ' -1 marks a task with no previous run; otherwise the value is seconds, e.g. 75 is shown
        ' as 00:01:15.
        If duracion_segundos = -1 Then
            lblUltimaEjecucion.Text = "Esta acción de negocio nunca se ha ejecutdo."
        Else
            Dim ts = TimeSpan.FromSeconds(duracion_segundos)
            lblUltimaEjecucion.Text = $"Tiempo de espera en la última ejecución: {ts.ToString}"
        End If

        Refresh()
    End Sub

    ''' <summary>
    ''' Devuelve la siguiente tarea a ejecutar
    ''' </summary>
    Public Function Siguiente() As TareaBase
        ' Returns the first waiting task in list order, so the list order is the execution order
        ' and finished tasks are skipped.
        For Each k As TareaBase In Tareas
            If k.EnEspera() Then Return k
        Next
        Return Nothing
    End Function

    Private Sub EmpezarSiguiente()
        TareaEjecucion = Siguiente()
        ' With no waiting task left, the run ends normally with Cancelado still False.
        If TareaEjecucion Is Nothing Then
            Temp.Stop()
            Refresh()
            Close()
            Return
        End If

        TareaEjecucion.EmpezarEjecucion()
    End Sub

    Private Sub Tarea_TareaFinalizada() Handles TareaEjecucion.TareaFinalizada
        ProgressBar1.Value = ProgressBar1.Value + 1
        ' Clearing the current task before the cancel check lets a later timer tick see that
        ' nothing is running.
        TareaEjecucion = Nothing
        If Cancelado Then Return
        EmpezarSiguiente()
    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        If DataGridView1.SelectedRows.Count > 0 Then
            Seleccionador.VerTareasAccion(CType(DataGridView1.SelectedRows(0).DataBoundItem, TareaAccion))
        End If
    End Sub

    Private Sub Temp_Tick(sender As Object, e As EventArgs) Handles Temp.Tick
        DataGridView1.Refresh()
        If TareaEjecucion IsNot Nothing Then TareaEjecucion.ActualizarEstado()
        ' Resumes the chain when a task finished while Cancelado was briefly True during the close
        ' prompt and the user then chose not to cancel.
        If TareaEjecucion Is Nothing And Cancelado = False Then EmpezarSiguiente()
    End Sub

    Private Sub FrmEjecutarAcciones_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close during a run prompts; the form's own Close after the last task runs
        ' with the timer already stopped.
        If e.CloseReason = CloseReason.UserClosing And Temp.Enabled Then
            ' Set before the modal prompt so a task finishing meanwhile does not start the next
            ' one.
            Cancelado = True
            If MsgBox("¿Desea cancelar las acciones en ejecución?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Interrumpir consultas") = MsgBoxResult.Yes Then
                Temp.Stop()
                e.Cancel = False
            Else
                Cancelado = False
                e.Cancel = True
            End If
        End If
    End Sub
#End Region

End Class
