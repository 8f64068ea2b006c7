' Shows the rows of a DataTable as read-only appointments in a DevExpress scheduler and maps
' scheduler selections back to those rows. ColumnsSource picks the start date, the end date and an
' optional category column, whose list of values becomes colored labels. Actualizar rebuilds
' everything only when ItemsSource is a different table, and ClearData resets the cached column
' choices first. Each appointment keeps its source DataRow in the "DataRow" custom field, which is
' how selected rows are found in both directions. Text comparison is case-insensitive, so alias
' comparisons below ignore case.
Option Compare Text
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports BellaLin.Models
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Reports
Imports DevExpress.Utils
Imports DevExpress.Xpf.Scheduler
Imports DevExpress.Xpf.Scheduler.Drawing
Imports DevExpress.XtraScheduler
Imports System.Data
Imports System.Linq

Public Class SchedulerView : Implements IPanelContentView, IControlConSeleccion
	''' <summary>
	''' Has no change callback, so assigning a new table does not redraw anything until Actualizar
	''' runs.
	''' </summary>
	Public Shared Shadows ReadOnly ItemsSourceProperty As DependencyProperty = DependencyProperty.Register("ItemsSource", GetType(DataTable), GetType(SchedulerView))

	Public Shadows Property ItemsSource As DataTable
		Get
			Return GetValue(ItemsSourceProperty)
		End Get
		Set(ByVal value As DataTable)
			SetValue(ItemsSourceProperty, value)
		End Set
	End Property

	''' <summary>
	''' Two-way link with the scheduler: this callback pushes the value into ActiveViewType, and
	''' OnSchedulerActiveViewChanged writes the scheduler's choice back here.
	''' </summary>
	Public Shared ReadOnly SchedulerViewProperty As DependencyProperty = DependencyProperty.Register("SchedulerView", GetType(Models.SchedulerViewType), GetType(SchedulerView), New FrameworkPropertyMetadata(AddressOf OnSchedulerViewPropertyChanged))

	Public Property SchedulerView As Models.SchedulerViewType
		Get
			Return GetValue(SchedulerViewProperty)
		End Get
		Set(ByVal value As Models.SchedulerViewType)
			SetValue(SchedulerViewProperty, value)
		End Set
	End Property

	Private Shared Sub OnSchedulerViewPropertyChanged(ByVal sv As SchedulerView, ByVal e As DependencyPropertyChangedEventArgs)
		sv.Scheduler.ActiveViewType = XtraSchedulerViewTypeFromSchedulerView(sv.SchedulerView)
	End Sub

	Public Shared ReadOnly SchedulerRepresentationModeProperty As DependencyProperty = DependencyProperty.Register("SchedulerRepresentationMode", GetType(SchedulerRepresentationMode), GetType(SchedulerView), New FrameworkPropertyMetadata(AddressOf OnSchedulerRepresentationModePropertyChanged))

	Public Property SchedulerRepresentationMode As SchedulerRepresentationMode
		Get
			Return GetValue(SchedulerRepresentationModeProperty)
		End Get
		Set(ByVal value As SchedulerRepresentationMode)
			SetValue(SchedulerRepresentationModeProperty, value)
		End Set
	End Property

	''' <summary>
	''' Clearing LoadedDataTable makes Actualizar see the current table as new, forcing a rebuild so
	''' the end-date column is chosen again for the new mode.
	''' </summary>
	Private Shared Sub OnSchedulerRepresentationModePropertyChanged(ByVal sv As SchedulerView, ByVal e As DependencyPropertyChangedEventArgs)
		sv.LoadedDataTable = Nothing
		sv.Actualizar()
	End Sub

	''' <summary>
	''' Any view type outside the six handled ones throws instead of falling back to a default.
	''' </summary>
	Private Shared Function XtraSchedulerViewTypeFromSchedulerView(ByVal viewType As Models.SchedulerViewType) As DevExpress.XtraScheduler.SchedulerViewType
		Select Case viewType
			Case Models.SchedulerViewType.Day
				Return DevExpress.XtraScheduler.SchedulerViewType.Day
			Case Models.SchedulerViewType.FullWeek
				Return DevExpress.XtraScheduler.SchedulerViewType.FullWeek
			Case Models.SchedulerViewType.Month
				Return DevExpress.XtraScheduler.SchedulerViewType.Month
			Case Models.SchedulerViewType.Timeline
				Return DevExpress.XtraScheduler.SchedulerViewType.Timeline
			Case Models.SchedulerViewType.Week
				Return DevExpress.XtraScheduler.SchedulerViewType.Week
			Case Models.SchedulerViewType.WorkWeek
				Return DevExpress.XtraScheduler.SchedulerViewType.WorkWeek
			Case Else
				Throw New NotImplementedException(String.Format(Literals.ParameterNotDefined, NameOf(Models.SchedulerViewType)))
		End Select
	End Function

	Private Shared Function SchedulerViewFromXtraSchedulerViewType(ByVal viewType As DevExpress.XtraScheduler.SchedulerViewType) As Models.SchedulerViewType
		Select Case viewType
			Case DevExpress.XtraScheduler.SchedulerViewType.Day
				Return Models.SchedulerViewType.Day
			Case DevExpress.XtraScheduler.SchedulerViewType.FullWeek
				Return Models.SchedulerViewType.FullWeek
			Case DevExpress.XtraScheduler.SchedulerViewType.Month
				Return Models.SchedulerViewType.Month
			Case DevExpress.XtraScheduler.SchedulerViewType.Timeline
				Return Models.SchedulerViewType.Timeline
			Case DevExpress.XtraScheduler.SchedulerViewType.Week
				Return Models.SchedulerViewType.Week
			Case DevExpress.XtraScheduler.SchedulerViewType.WorkWeek
				Return Models.SchedulerViewType.WorkWeek
			Case Else
				Throw New NotImplementedException(String.Format(Literals.ParameterNotDefined, NameOf(Models.SchedulerViewType)))
		End Select
	End Function

	Public ReadOnly Property UpdateOnActivateView As Boolean = True Implements IPanelContentView.UpdateOnActivateView

	''' <summary>
	''' Cached on first read as the first DateTime dimension; stays Nothing when there is none, and
	''' is then looked up again on every read.
	''' </summary>
	Private ReadOnly Property AliasDimensionStartDate As String
		Get
			If _AliasDimensionStartDate Is Nothing Then
				_AliasDimensionStartDate = ColumnsSource.DimensionsOfType(Of DateTime).FirstOrDefault?.AliasInterno
			End If
			Return _AliasDimensionStartDate
		End Get
	End Property

	Private _AliasDimensionStartDate As String

	Private ReadOnly Property AliasDimensionEndDate As String
		Get
			If _AliasDimensionEndDate Is Nothing Then
				Dim dateColumns = ColumnsSource.DimensionsOfType(Of DateTime).ToList
				' With three DateTime dimensions in a range mode the second one is the end; in
				' SingleDate mode, or with a single date column, end and start are the same
				' column, which later marks every appointment as all-day.
				If SchedulerRepresentationMode = SchedulerRepresentationMode.SingleDate OrElse dateColumns.Count <= 1 Then
					_AliasDimensionEndDate = AliasDimensionStartDate
				Else
					_AliasDimensionEndDate = dateColumns(1).AliasInterno
				End If
			End If
			Return _AliasDimensionEndDate
		End Get
	End Property

	Private _AliasDimensionEndDate As String

	''' <summary>
	''' The category is the first dimension not of DateTime type, so its values can color the
	''' appointments.
	''' </summary>
	Private ReadOnly Property DimensionCategory As SydadexQueryColumn
		Get
			If _DimensionCategory Is Nothing Then
				_DimensionCategory = ColumnsSource.DimensionsOfDistinctType(Of DateTime).FirstOrDefault
			End If
			Return _DimensionCategory
		End Get
	End Property

	Private _DimensionCategory As SydadexQueryColumn

	Public Shared ReadOnly ColumnsSourceProperty As DependencyProperty = DependencyProperty.Register("ColumnsSource", GetType(SydadexQueryColumnCollection), GetType(SchedulerView))

	Public Property ColumnsSource As SydadexQueryColumnCollection
		Get
			Return GetValue(ColumnsSourceProperty)
		End Get
		Set(ByVal value As SydadexQueryColumnCollection)
			SetValue(ColumnsSourceProperty, value)
		End Set
	End Property

	''' <summary>
	''' Deleted or detached rows are left out, so callers only get rows still present in the table.
	''' </summary>
	ReadOnly Property FilasSeleccionadas As IEnumerable(Of DataRow) Implements IControlConSeleccion.FilasSeleccionadas
		Get
			If Scheduler.SelectedAppointments IsNot Nothing AndAlso Scheduler.SelectedAppointments.Count > 0 Then
				Return Scheduler.SelectedAppointments.Where(Function(appointment) TypeOf appointment.CustomFields("DataRow") Is DataRow).Select(Function(appointment) New With {appointment, .row = CType(appointment.CustomFields("DataRow"), DataRow)}).Where(Function(c) c.row.RowState <> DataRowState.Deleted AndAlso c.row.RowState <> DataRowState.Detached).Select(Function(c) c.row).ToList()
			ElseIf Scheduler.SelectedInterval IsNot Nothing Then
				' With no appointment selected, falls back to every appointment whose whole span
				' lies inside the selected time interval.
				Return Appointments.Items.Where(Function(appointment) Scheduler.SelectedInterval.Contains(New TimeInterval(appointment.Start, appointment.End)) AndAlso TypeOf appointment.CustomFields("DataRow") Is DataRow).Select(Function(appointment) New With {appointment, .row = CType(appointment.CustomFields("DataRow"), DataRow)}).Where(Function(c) c.row.RowState <> DataRowState.Deleted AndAlso c.row.RowState <> DataRowState.Detached).Select(Function(c) c.row).ToList()
			End If
			' Reached when neither an appointment nor an interval is selected.
			Return {}
		End Get
	End Property

	Public Sub New()
		Me.InitializeComponent()
		' Every user change to appointments is switched off, so the scheduler only mirrors the
		' table and never writes back to it.
		Scheduler.OptionsCustomization.AllowAppointmentCopy = UsedAppointmentType.None
		Scheduler.OptionsCustomization.AllowAppointmentCreate = UsedAppointmentType.None
		Scheduler.OptionsCustomization.AllowAppointmentDelete = UsedAppointmentType.None
		Scheduler.OptionsCustomization.AllowAppointmentDrag = UsedAppointmentType.None
		Scheduler.OptionsCustomization.AllowAppointmentDragBetweenResources = UsedAppointmentType.None
		Scheduler.OptionsCustomization.AllowAppointmentEdit = UsedAppointmentType.None
		Scheduler.OptionsCustomization.AllowDisplayAppointmentForm = AllowDisplayAppointmentForm.Auto
		Scheduler.OptionsCustomization.AllowInplaceEditor = UsedAppointmentType.None
		'!!!lo hacemos todo esto para que no se enteren de que lo han configurado aquí adentro
		Appointments.CustomFieldMappings.Add(New SchedulerCustomFieldMapping("DataRow", DummyFieldMappingMember))
	End Sub

	Private Const DummyFieldMappingMember As String = "Campo inexistenteXXXXXX"

	''' <summary>
	''' Must run before appointments are built, so the date and category columns are picked again
	''' from the current ColumnsSource.
	''' </summary>
	Private Sub ClearData()
		Appointments.Clear()
		_AliasDimensionStartDate = Nothing
		_AliasDimensionEndDate = Nothing
		_DimensionCategory = Nothing
		Appointments.Labels.Clear()
		' Each reload starts in Month view; through the SchedulerView callback this also changes
		' the scheduler's active view.
		SchedulerView = Models.SchedulerViewType.Month
	End Sub

	Private LoadedDataTable As System.Data.DataTable

	Private Function CanCategorize() As Boolean
		Return DimensionCategory IsNot Nothing AndAlso DimensionCategory.TieneListaValores
	End Function

	Public Sub Actualizar() Implements IPanelContentView.Actualizar
		' The rebuild runs only when ItemsSource differs from the last loaded table. Changing rows in
		' the same table, or calling again, keeps the existing appointments.
		If LoadedDataTable IsNot ItemsSource Then
			LoadedDataTable = ItemsSource
			ClearData()
			' Builds appointments only when the table has rows, its column count matches
			' ColumnsSource and the schedule checks report no problems; otherwise the scheduler
			' stays empty.
			If ItemsSource IsNot Nothing AndAlso ItemsSource.Rows.Count > 0 AndAlso ItemsSource.Columns.Count = ColumnsSource.Count AndAlso DataPanel.ComprobacionesDeSchedule(ColumnsSource).IsNullOrEmpty Then
				If CanCategorize() Then
					For Each labelValue In DimensionCategory.ListaValores
						' Labels are added in the order of ListaValores, so a value's position in
						' that list is also its label key; a Nothing value gets a label with no
						' color.
						Appointments.Labels.Add(If(labelValue Is Nothing, Nothing, CType(labelValue.ToString.ToColorFromHashCode(), System.Windows.Media.Color?)), labelValue?.ToString())
					Next
				End If
				For Each Row As DataRow In ItemsSource.Rows
					Dim appointment As Appointment = NewApointmentOrNothing(Row)
					If appointment IsNot Nothing Then
						' True only when start and end use the same column, so single-date rows
						' fill the whole day.
						appointment.AllDay = AliasDimensionStartDate = AliasDimensionEndDate
						Dim Description As New List(Of String)
						Dim Subject As New List(Of String)
						For Each Column In ColumnsSource
							If Column.IsVisible Then
								Dim value As Object = Row(Column.AliasInterno)
								Dim StringFormat As String = Column.StringFormat
								' Every visible column, dates included, goes into the description;
								' a DBNull value formats as an empty string.
								Dim displayedValue As String = String.Format(StringFormat.DisplayFormatToFormatPattern, value)
								Description.Add($"{Column.Alias}: {displayedValue}")
								' The subject skips nulls, and the alias checks leave out both
								' date columns.
								If value IsNot DBNull.Value AndAlso Column.AliasInterno <> AliasDimensionEndDate AndAlso Column.AliasInterno <> AliasDimensionStartDate Then '!!!Añadimos todo lo que no sea fecha
									Subject.Add(displayedValue)
								End If
							End If
						Next
						appointment.Description = String.Join(vbCrLf, Description)
						appointment.Subject = String.Join("  ", Subject)
						appointment.CustomFields("DataRow") = Row
						If CanCategorize() Then
							' Uses the row's category value to find its position in ListaValores,
							' matching the label added for that value above.
							appointment.LabelKey = DimensionCategory.ListaValores.IndexOf(Row(DimensionCategory.AliasInterno))
						End If
						Appointments.Add(appointment)
					End If
				Next
				If Appointments.Count > 0 Then
					' Moves the visible range to the earliest start date in the table, and only
					' when at least one appointment was added.
					Scheduler.Start = ItemsSource.Compute(Of DateTime)($"Min({AliasDimensionStartDate.EncorchetaSiToca})")
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Returns Nothing when a row has no usable date, so such rows never become appointments.
	''' </summary>
	Private Function NewApointmentOrNothing(ByVal row As DataRow) As Appointment
		Dim inicio = row(AliasDimensionStartDate)
		Dim fin = row(AliasDimensionEndDate)
		' A null date becomes DateTime.MaxValue so it sorts last: with a null start and a set end
		' the two swap, giving an appointment that starts at the end date and runs to MaxValue.
		Dim inicioValue = If(inicio Is DBNull.Value, DateTime.MaxValue, CDate(inicio))
		Dim finValue = If(fin Is DBNull.Value, DateTime.MaxValue, CDate(fin))
		Dim startDate As DateTime
		Dim endDate As DateTime
		' Swapping keeps Start no later than End even when the end column holds the earlier date.
		If inicioValue < finValue Then
			startDate = inicioValue
			endDate = finValue
		Else
			startDate = finValue
			endDate = inicioValue
		End If
		' Only happens when both dates are null, because then the smaller of the two is still
		' MaxValue.
		If startDate < DateTime.MaxValue Then
			Dim appointment As Appointment = Me.Appointments.CreateAppointment(AppointmentType.Normal)
			appointment.Start = startDate
			appointment.End = endDate
			Return appointment
		Else
			Return Nothing
		End If
	End Function

	''' <summary>
	''' Writing SchedulerView triggers its callback, which sets ActiveViewType to the type the
	''' scheduler already shows, keeping both in step.
	''' </summary>
	Private Sub OnSchedulerActiveViewChanged(ByVal sender As Object, ByVal e As EventArgs)
		SchedulerView = SchedulerViewFromXtraSchedulerViewType(Scheduler.ActiveViewType)
	End Sub

	Public Sub ClearSelection() Implements IControlConSeleccion.ClearSelection
		Scheduler.SelectedAppointments.Clear()
	End Sub

	''' <summary>
	''' Adds to the current selection without clearing it; rows are matched by reference to the
	''' stored DataRow, and rows with no appointment (for example, both dates null) are skipped.
	''' </summary>
	Public Sub SetSeleccion(ByVal rowViews As IEnumerable(Of DataRowView)) Implements IControlConSeleccion.SetSeleccion
		Scheduler.SelectedAppointments.AddRange(rowViews.Select(Function(rowView)
																	Dim appointment = Me.Appointments.Items.FirstOrDefault(Function(ap) ap.CustomFields("DataRow") Is rowView.Row)
																	Return New With {Key rowView, Key appointment}
																End Function).Where(Function(c) c.appointment IsNot Nothing).Select(Function(c) c.appointment).ToList())
	End Sub


	Public Event SelectionChanged As EventHandler

	''' <summary>
	''' Passes the scheduler's selection change on to listeners of this view, sending this view as
	''' the sender.
	''' </summary>
	Private Sub OnSchedulerSeleccionChanged(ByVal sender As Object, ByVal e As EventArgs)
		RaiseEvent SelectionChanged(Me, e)
	End Sub

End Class
