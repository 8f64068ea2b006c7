' Runs queued BI tasks with a cap on how many run at once, and supplies WinForms helpers and
' connection-dialog provider choices. Tasks enter the pool through Add, which subscribes to each
' task's EstadoCambiado. Every state change raises TareasCambiadas and then tries to start the
' next waiting task. A started task is polled by its own PoolTimer until it reports it is
' finished. UIHelpers fills enum combos, hosts a user control in a modal window, builds file
' dialogs by extension, and copies or binds properties that share a name.
Imports System.Reflection
Imports System.Drawing
Imports System.Windows.Forms

Imports Sydadex.Framework
Imports Sydadex.Framework.General
Imports Sydadex.BI
Imports Sydadex.BI.ComponenteAnalisis
Imports Sydadex.BI.Core
Imports Sydadex.BI.Utilidades

Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Workspace
Imports ComponentFactory.Krypton.Toolkit
Imports Sydadex.UI.PropiedadesFormularios

Namespace Comun
	''' <summary>
	''' Only this type's shadowed Add hooks a task's state events. A task added through a List(Of
	''' TareaBase) reference never triggers scheduling.
	''' </summary>
	Friend Class TareasPoolCollection
		Inherits List(Of BI.Consultas.TareaBase)

		''' <summary>
		''' Each started task gets its own instance, whose Windows Forms timer ticks on the UI
		''' thread.
		''' </summary>
		Private Class PoolTimer
			Private WithEvents TemporizadorForm As New System.Windows.Forms.Timer
			Private Tarea As BI.Consultas.TareaBase
			Shared Sub Iniciar(ByVal tb As BI.Consultas.TareaBase)
				Dim pool As New PoolTimer(tb)
				' The task's state is refreshed every 250 ms while it runs.
				pool.TemporizadorForm.Interval = 250

				pool.TemporizadorForm.Start()
				tb.EmpezarEjecucion()
			End Sub

			Private Sub New(ByVal tb As BI.Consultas.TareaBase)
				Tarea = tb
			End Sub
			Private Sub Timer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TemporizadorForm.Tick
				If Tarea Is Nothing Then Throw New SydadexException("Estado imprevisto.Tarea no asignada en temporizador")
				Tarea.ActualizarEstado()
				' Setting the WithEvents field to Nothing also unhooks Tick, so no further polling
				' happens for this task.
				If Tarea.EstaFinalizada And Not Me.TemporizadorForm Is Nothing Then
					Me.TemporizadorForm.Stop()
					Me.TemporizadorForm = Nothing
				End If
			End Sub
		End Class


		Public Sub New()
			' The setter calls IntentarEjecutarOtro, but the list is still empty here, so nothing
			' starts.
			Me.TrabajosConcurrentes = 2
		End Sub

		''' <summary>
		''' Starts at most one waiting task per call, taking the highest Prioritaria value first;
		''' ties keep list order because LINQ ordering is stable. Example: with a cap of 2, one
		''' running task, and two waiting tasks with Prioritaria True and False, the True one
		''' starts. With two already running, nothing starts.
		''' </summary>
		Private Sub IntentarEjecutarOtro()
			Dim i As Integer = NumTareasEnEjecucion
			If Me.TrabajosConcurrentes > i Then
				Dim tnew As BI.Consultas.TareaBase = Nothing
				tnew = (From t As BI.Consultas.TareaBase In Me Where t.EnEspera() Order By t.Prioritaria Descending).FirstOrDefault
				If Not tnew Is Nothing Then PoolTimer.Iniciar(tnew)
			End If
		End Sub
		''' <summary>
		''' The event goes out before scheduling. A task started here changes state, its handler
		''' calls back in, and that can chain further starts.
		''' </summary>
		Private Sub TareasCambiadas_Click()
			RaiseEvent TareasCambiadas(Me, SydadexEmptyEventArgs.Empty())
			IntentarEjecutarOtro()
		End Sub

		Public Event TareasCambiadas As EventHandler(Of BI.Core.SydadexEmptyEventArgs)

		Public Function EstaOcupado() As Boolean
			Return NumTareasEnEjecucion <> 0
		End Function

		Public ReadOnly Property NumTareasEnEjecucion() As Integer
			Get
				Return (From t As BI.Consultas.TareaBase In Me Where t.EnEjecucion()).Count()
			End Get
		End Property

		Public Sub LimpiarTareasEjecutadas()
			' ToArray takes a snapshot, because removing items while enumerating the live query
			' would throw InvalidOperationException.
			For Each t As BI.Consultas.TareaBase In (From t2 As BI.Consultas.TareaBase In Me Where t2.EstaFinalizada()).ToArray
				Remove(t)
				t.Limpiar()
			Next
		End Sub
		Private _Concurrentes As Integer
		''' <summary>
		''' Establece el máximo número de tareas que se pueden realizar de forma concurrente
		''' </summary>
		Public Property TrabajosConcurrentes() As Integer
			Get
				Return _Concurrentes
			End Get
			Set(ByVal Value As Integer)
				_Concurrentes = Value
				IntentarEjecutarOtro()
			End Set
		End Property

		Public Shadows Sub Add(ByVal b As BI.Consultas.TareaBase)
			If b Is Nothing Then Throw New ArgumentNullException("b")
			MyBase.Add(b)
			' The lambda ignores the event arguments and routes every state change of this task
			' into the pool's scheduling.
			AddHandler b.EstadoCambiado, Sub()
				TareasCambiadas_Click()
			End Sub
			TareasCambiadas_Click()
			' Scheduling runs twice, once inside TareasCambiadas_Click and once here. If the cap
			' still allows it, a second waiting task can start.
			IntentarEjecutarOtro()
		End Sub

	End Class


	Friend NotInheritable Class UIHelpers
		Private Sub New()
		End Sub
		Friend Shared Sub CargarComboEnum(ByVal c As KryptonComboBox, ByVal t As Type, ByVal valor As Integer)
			c.Items.Clear()
			For Each nombre As String In [Enum].GetNames(t)
				c.Items.Add(nombre)
			Next
			' The name is selected only when valor is defined in t; otherwise Text is not set by
			' this method.
			If [Enum].IsDefined(t, valor) Then
				c.Text = [Enum].GetName(t, valor)
			End If

		End Sub

        Public Shared Sub AbrirFormulario(ByVal userControl As UserControl)
            If userControl Is Nothing Then Throw New ArgumentNullException("userControl")
            Using f As New KryptonForm
                ' The extra 16 by 36 pixels leave room for the form border and caption around the
                ' control.
                f.Size = userControl.Size + New Size(16, 36)
                f.Controls.Add(userControl)
                userControl.Dock = DockStyle.Fill
                f.StartPosition = FormStartPosition.CenterScreen
                f.Icon = Graficos.SydadexLogo()
                f.Text = "Sydadex Classic"
                f.MaximizeBox = False
                f.MinimizeBox = False
                f.AllowFormChrome = True
                f.FormBorderStyle = FormBorderStyle.FixedDialog
                ' ShowDialog blocks until the dialog is closed. Disposing the form then disposes
                ' its child controls, including userControl.
                f.ShowDialog()
            End Using
        End Sub

		Public Shared Function OpenFileDialog(ByVal extension As String) As OpenFileDialog
			Dim ofd As New OpenFileDialog
			ofd.CheckPathExists = True
			ofd.ValidateNames = True
			ofd.DefaultExt = extension
			ofd.Title = "Abrir"
			' For an extension other than the listed ones, the generic title stays and no filter
			' is set; "etl" also keeps the generic title.
			Select Case extension
				Case "bi"
					ofd.Title = "Abrir solución BI"
					ofd.Filter = "Documento Bingo (*.bi)|*.bi|Todos los documentos (*.*)|*.*"
				Case "etl"
					ofd.Filter = "Documento Bingo ETL (*.etl)|*.etl|Todos los documentos (*.*)|*.*"
			End Select
			Return ofd
		End Function

		Public Shared Function SaveFileDialog(ByVal extension As String) As SaveFileDialog
			Dim ofd As New SaveFileDialog
			ofd.CheckPathExists = True
			ofd.ValidateNames = True
			ofd.DefaultExt = extension
			ofd.Title = "Guardar"
			' Same as the open dialog, with an extra "sql" case.
			Select Case extension
				Case "bi"
					ofd.Title = "Guardar solución BI"
					ofd.Filter = "Documento Bingo (*.bi)|*.bi|Todos los documentos (*.*)|*.*"
				Case "etl"
					ofd.Filter = "Documento Bingo ETL (*.etl)|*.etl|Todos los documentos (*.*)|*.*"
				Case "sql"
					ofd.Filter = "Documento SQL (*.sql)|*.sql|Todos los documentos (*.*)|*.*"
			End Select
			Return ofd

		End Function


		Public Shared Function OpenFileDialog() As OpenFileDialog
			Return OpenFileDialog("bi")
		End Function
		Public Shared Function SaveFileDialog() As SaveFileDialog
			Return SaveFileDialog("bi")
		End Function

		''' <summary>
		''' Copies every public property value of desde whose name also exists on hasta. A target
		''' property that is read-only or of an incompatible type makes SetValue throw.
		''' </summary>
		Public Shared Sub CopiaPropiedadesHomonimas(ByVal hasta As Object, ByVal desde As Object)
			If hasta Is Nothing Then Throw New ArgumentNullException("hasta")
			If desde Is Nothing Then Throw New ArgumentNullException("desde")
			Dim aprop As New ArrayList
			Dim p As PropertyInfo
			For Each p In desde.GetType.GetProperties
				aprop.Add(p.Name)
			Next

			For Each p In hasta.GetType.GetProperties
				If aprop.Contains(p.Name) Then
					Dim value As Object = desde.GetType.GetProperty(p.Name).GetValue(desde, Nothing)

					p.SetValue(hasta, value, Nothing)
				End If
			Next

		End Sub

		Public Shared Sub VincularPropiedadesHomonimas(ByVal miControl As Control, ByVal clase As Object)
			If miControl Is Nothing Then Throw New ArgumentNullException("miControl")
			If clase Is Nothing Then Throw New ArgumentNullException("clase")

			Dim b As ControlBindingsCollection = miControl.DataBindings
			' Existing bindings are cleared, so repeated calls do not add duplicate bindings.
			b.Clear()

			Dim aprop As New ArrayList
			Dim p As PropertyInfo
			For Each p In miControl.GetType.GetProperties
				aprop.Add(p.Name)
			Next

			' Binds each property of clase to the control property with the same name. Example: a
			' class exposing Text and Enabled binds the control's Text and Enabled.
			For Each p In clase.GetType.GetProperties
				If aprop.Contains(p.Name) Then
					Call b.Add(p.Name, clase, p.Name)
				End If
			Next

		End Sub
	End Class
	Friend Class UIProveedorSql
		Inherits UIProveedor

		Public Overrides Function DataSource() As Microsoft.Data.ConnectionUI.DataSource
			Return Microsoft.Data.ConnectionUI.DataSource.SqlDataSource
		End Function

		Public Overrides Function DataProvider() As Microsoft.Data.ConnectionUI.DataProvider
			Return Microsoft.Data.ConnectionUI.DataProvider.SqlDataProvider
		End Function
	End Class
	Friend Class UIProveedorOdbc
		Inherits UIProveedor
		Public Overrides Function DataSource() As Microsoft.Data.ConnectionUI.DataSource
			Return Microsoft.Data.ConnectionUI.DataSource.OdbcDataSource
		End Function

		Public Overrides Function DataProvider() As Microsoft.Data.ConnectionUI.DataProvider
			Return Microsoft.Data.ConnectionUI.DataProvider.OdbcDataProvider
		End Function

	End Class
	Friend Class UIProveedorOleDb
		Inherits UIProveedor

		''' <summary>
		''' OleDb supplies only a provider and returns Nothing for the data source.
		''' </summary>
		Public Overrides Function DataSource() As Microsoft.Data.ConnectionUI.DataSource
			Return Nothing
		End Function

		Public Overrides Function DataProvider() As Microsoft.Data.ConnectionUI.DataProvider
			Return Microsoft.Data.ConnectionUI.DataProvider.OleDBDataProvider
		End Function


	End Class

End Namespace
