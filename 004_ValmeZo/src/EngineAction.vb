' EngineAction is the base class for executable actions, and each action also serves as a log
' entry and as a calendar event. Subclasses supply the work in Invoke, which InvokeAction runs,
' and the Status setter raises StatusChanged. Actions record the actions they call in
' CalledActions. AllCalledActions flattens that tree by start date and feeds the combined log
' messages, SQL, exceptions and HTML log. SaveLogIfNeeded writes that HTML log to the engine's log
' directory, optionally copies it to the backup location, remembers where it went, and then
' creates a calendar event.
Imports System.Xml.Linq
Imports Sydadex.Sql

Public MustInherit Class EngineAction
	Implements ILogMessage
	Implements IGoogleCalendarEvent

	Public Property StartExecutionDate As DateTime Implements ILogMessage.Date
	''' <summary>
	''' Nothing for a Date is the default DateTime value, which Duration treats as the action not
	''' having finished yet.
	''' </summary>
	Private _EndExecutionDate As Date = Nothing
	<NoSerialize>
	Public Property EndDate As Date Implements IGoogleCalendarEvent.EndDate
		Get
			Return _EndExecutionDate
		End Get
		Set(value As Date)
			_EndExecutionDate = value
		End Set
	End Property
	<NoSerialize>
	Public ReadOnly Property Duration() As TimeSpan
		Get
			' While EndDate is unset, the duration runs up to the current time. For example, a
			' start of 10:00:00, no end and a current time of 10:00:30 gives 30 seconds.
			If EndDate = Nothing Then Return Now.Subtract(StartExecutionDate)
			Return EndDate.Subtract(StartExecutionDate)
		End Get
	End Property

	<NoSerialize>
	Public ReadOnly Property Title() As String Implements IGoogleCalendarEvent.Title
		Get
			Return ToString()
		End Get
	End Property
	''' <summary>
	''' Returns Nothing for every action, so no identifier is supplied through IGoogleCalendarEvent.
	''' </summary>
	<NoSerialize> Private ReadOnly Property Id As String Implements IGoogleCalendarEvent.Id
		Get
			Return Nothing
		End Get
	End Property

#Region "Backup"
	''' <summary>
	''' An eight-character random code is generated once when the instance is created and stays
	''' fixed for its lifetime.
	''' </summary>
	Private ReadOnly _EventCode As String = Maths.RandomPassword(8)
	<NoSerialize>
	Public ReadOnly Property EventCode() As String
		Get
			Return _EventCode
		End Get
	End Property

	<NoSerialize>
	Public ReadOnly Property IsError As Boolean
		Get
			Return Me.Status = ActionStatus.Error
		End Get
	End Property
	<NoSerialize>
	Public Property IsCanceled As Boolean
	''' <summary>
	''' Only sets the flag and raises StatusChanged. ExecutionStatus then reports Cancelling or
	''' Error. Subclasses can override this to do more.
	''' </summary>
	Public Overridable Sub Cancel()
		Me.IsCanceled = True
		Me.RaiseStatusChanged()
	End Sub
	''' <summary>
	''' Returns Nothing when the engine has no log directory. The name is built from the computer
	''' name, the start date and the action type, so two actions of the same type started at the
	''' same moment on one machine get the same file.
	''' </summary>
	Public Function LogFile(engine As EngineContext) As IO.FileInfo
		Dim logDirectory = engine.ActualLogDirectory()
		If logDirectory Is Nothing Then Return Nothing
		Return logDirectory.Combine($"{Device.ComputerName} {Me.StartExecutionDate.IsoDateForFilename()} ({Me.ActionTypeName()}).html")
	End Function
	''' <summary>
	''' Writes only when the engine has a BakDirectory and this action has backup enabled. It also
	''' skips when any parent backs up. For example, a backable action called by a backable parent
	''' leaves the saving to the parent, whose HTML log already includes the called actions.
	''' </summary>
	Public Sub SaveLogIfNeeded(engine As EngineContext, Optional parents As IEnumerable(Of EngineAction) = Nothing)
		If engine.BakDirectory Is Nothing Then Return
		If Not Me.ShouldBackup Then Return
		Dim parents2 = parents.EmptyIfNull()
		If parents2.Any(Function(a) a.ShouldBackup) Then Return
		Dim file = Me.LogFile(engine)
		If file IsNot Nothing Then SaveLog(file, engine)
	End Sub
	Private Function ShouldBackup() As Boolean
		' Backup requires the subclass to implement IBackableAction and to have BackupEnabled set
		' to true.
		Return TypeOf Me Is IBackableAction AndAlso Me.Cast(Of IBackableAction)().BackupEnabled
	End Function
	Private Sub SaveLog(file As IO.FileInfo, engine As EngineContext)
		' Any failure while writing, copying or creating the calendar event is caught and written
		' to Log. Log may be Nothing, hence the null-conditional call.
		Try
			file.Directory.CreateIfNotExists()
			Me.HtmlLogForAttachment.Save(file)
			If engine.BakLocation IsNot Nothing Then
				' The path relative to BakDirectory is repeated under BakLocation, so the copy
				' keeps the same subfolders. LogLocation then points at the copy, not at the local
				' file.
				Dim relativePath = file.RelativePathFrom(engine.BakDirectory)
				LogLocation = engine.BakLocation.Combine(relativePath)
				file.CopyTo(LogLocation)
			Else
				LogLocation = file.ToFileLocation
			End If
			' This runs after LogLocation is set, because Description includes that location.
			engine.GoogleCalendar?.CreateEvent(Me)
		Catch ex As Exception
			Log?.WriteLine(ex)
		End Try
	End Sub
#End Region

#Region "Execution"
	Public Event StatusChanged(action As EngineAction, status As ExecutionStatus)
	Private Sub RaiseStatusChanged()
		RaiseEvent StatusChanged(Me, Me.ExecutionStatus)
	End Sub

	<NoSerialize>
	Public Property CalledActions As List(Of EngineAction) = New List(Of EngineAction)

	Public Function AllCalledActions() As IEnumerable(Of EngineAction)
		' Distinct drops repeated direct calls, and AllRecursive then follows each action's own
		' CalledActions. The whole set is ordered by StartExecutionDate.
		Return Me.CalledActions.Distinct.AllRecursive(Function(a) a.CalledActions).OrderBy(Function(a) a.StartExecutionDate)
	End Function
	Public Function AllCalledActions(Of T As EngineAction)() As IEnumerable(Of T)
		Return Me.AllCalledActions().Where(Function(a) TypeOf a Is T).Select(Function(a) CType(a, T)).ToList
	End Function
	Public Function AllExceptions() As IEnumerable(Of Exception)
		' Distinct keeps an exception object shared by several actions to a single entry.
		Return Me.AllCalledActions().Where(Function(a) a.Exception IsNot Nothing).Select(Function(a) a.Exception).Distinct.ToList
	End Function
	Public Function AllSql() As String
		Return String.Join(vbNewLine + vbNewLine, Me.AllCalledActions(Of ExecuteSqlAction).Select(Function(a) a.SQL))
	End Function

	<NoSerialize> Public Property Log As SydadexLogger
	Private _status As ActionStatus = ActionStatus.Waiting
	<NoSerialize> Public Property Status As ActionStatus
		Set(value As ActionStatus)
			_status = value
			RaiseStatusChanged()
		End Set
		Get
			Return _status
		End Get
	End Property
	<NoSerialize>
	Public ReadOnly Property ExecutionStatus As ExecutionStatus
		Get
			' A cancelled action that is still executing reports Cancelling. Once cancelled, any
			' other status is reported as Error.
			If IsCanceled AndAlso Status = ActionStatus.Executing Then Return ValmeZo.ExecutionStatus.Cancelling
			If IsCanceled Then Return ValmeZo.ExecutionStatus.Error
			' Converts by serializing the ActionStatus and deserializing the result as an
			' ExecutionStatus, so the two types are linked only through their serialized form.
			Return Status.SydadexSerialize.SydadexDeserialize(Of ExecutionStatus)()
		End Get
	End Property
	<NoSerialize>
	Public ReadOnly Property Success As Boolean Implements IGoogleCalendarEvent.Success
		Get
			Return Me.Status = ActionStatus.Correct
		End Get
	End Property

	Protected _Exception As Exception
	<NoSerialize> Public ReadOnly Property Exception As Exception
		Get
			Return _Exception
		End Get
	End Property
	<NoSerialize> Public Property ExceptionThrown As Exception
	''' <summary>
	''' Log is used without a null check, so it must be set before this call. The Status assignment
	''' last raises StatusChanged with the exception already stored.
	''' </summary>
	Friend Sub SetException(ex As Exception)
		Log.WriteLine(ex.Message, MessageStyleEnum.Error)
		_Exception = ex
		Me.Status = ActionStatus.Error
	End Sub
	Protected MustOverride Sub Invoke(engine As EngineContext, logger As SydadexLogger)
	Public Sub InvokeAction(engine As EngineContext, logger As SydadexLogger)
		Invoke(engine, logger)
	End Sub

	Private _SubActions As IEnumerable(Of EngineAction)
	Public Sub ForgetSubActions()
		_SubActions = Nothing
	End Sub
	''' <summary>
	''' CreateActions runs once and its result is cached as a list. ForgetSubActions clears the
	''' cache so that the next SubActions call rebuilds it.
	''' </summary>
	Protected Sub ReadSubActions()
		If _SubActions Is Nothing Then
			_SubActions = CreateActions.ToList
		End If
	End Sub
	Protected Overridable Function CreateActions() As IEnumerable(Of EngineAction)
		Return New EngineAction() {}
	End Function
	Public Function SubActions() As IEnumerable(Of EngineAction)
		ReadSubActions()
		Return _SubActions
	End Function

	<NoSerialize> Public Property IsMain As Boolean = False

#End Region

#Region "To Text"
	Public Overrides Function ToString() As String
		Return Me.ActionTypeName
	End Function
	Public Function ActionTypeName() As String
		' Keeps only the part after the last dot, so "ValmeZo.ExecuteSqlAction" gives
		' "ExecuteSqlAction".
		Return Me.GetType().ToString.Split(".").Last
	End Function
#End Region

#Region "Log"
	Public Function AllLogMessages() As List(Of LogMessage)
		' When this action has no logger, an empty list is returned without looking at any called
		' action's messages.
		If Me.Log Is Nothing Then Return New List(Of LogMessage)
		' Gathers messages recursively through the called actions. Distinct removes messages
		' reached by more than one path, and the result is sorted by date.
		Return Me.Log.Messages.
			Concat(Me.CalledActions.Distinct.SelectMany(Function(a) a.AllLogMessages)).
			Distinct.
			ToList.
			OrderBy(Function(m) m.Date).
			ToList
	End Function
#End Region

	<NoSerialize> Overridable Property SQL As String
		Get
			' Unlike AllSql, this skips actions whose SQL is Nothing and separates the statements
			' with three line breaks instead of two.
			Dim ordered = Me.AllCalledActions.Where(Function(a) TypeOf a Is ExecuteSqlAction).OrderBy(Function(a) a.StartExecutionDate)
			Dim sqls = ordered.Select(Function(action) CType(action, ExecuteSqlAction)).Select(Function(action) New With {action, .code = action.SQL}).Where(Function(a) a.code IsNot Nothing).Select(Function(a) a.code)
			Return String.Join(vbNewLine + vbNewLine + vbNewLine, sqls)
		End Get
		Set(value As String)
			Throw New NotImplementedException
		End Set
	End Property
	<NoSerialize> Public Property SydadexSQL As String
	<NoSerialize> Public ReadOnly Property FullSydadexSQL As String
		Get
			' A non-null SydadexSQL takes the place of the joined SQL of the called actions.
			Return If(Me.SydadexSQL, String.Join(vbNewLine + vbNewLine + vbNewLine, Me.CalledActions.Select(Function(action) action.FullSydadexSQL).ToList))
		End Get
	End Property

	<NoSerialize> Public Property Text As String Implements ILogMessage.Text
		Get
			Return Me.ToString
		End Get
		Set(value As String)
			Throw New NotImplementedException
		End Set
	End Property
	<NoSerialize> Private ReadOnly Property Description As String Implements IGoogleCalendarEvent.Description
		Get
			' Before SaveLog sets LogLocation, the null-conditional makes the location part empty,
			' since VB concatenates Nothing as an empty string.
			Return Text & vbNewLine & vbNewLine & Language.Literals.LogLocationColon & " " & LogLocation?.Localizator
		End Get
	End Property
	<NoSerialize> Public Property TextStyle As MessageStyleEnum Implements ILogMessage.TextStyle
		Get
			' An action in Error status is styled as Error, which HtmlLog renders with bg-danger.
			If Me.Status = ActionStatus.Error Then Return MessageStyleEnum.Error
			Return MessageStyleEnum.Informative
		End Get
		Set(value As MessageStyleEnum)
			Throw New NotImplementedException
		End Set
	End Property

#Region "Html"
	Public Function HtmlLogForAttachment() As XDocument
		Return HtmlLog()
	End Function
	Private Function HtmlLog() As XDocument
		Dim doc = New XDocument
		Dim html = doc.AddElement(New XElement(XName.Get("html")))
		html.AddElement(Constants.HtmlHead(True))
		Dim body = html.AddElement(New XElement(XName.Get("body")))
		Dim table = body.AddElement(<table class="table"></table>)
		Dim header = table.AddElement(New XElement(XName.Get("tr")))
		header.AddElement(<th>Fecha</th>)
		header.AddElement(<th>Texto</th>)
		header.AddElement(<th>Duración</th>)

		' Union merges this action, every called action and every log message into one
		' date-ordered timeline. Actions appear as rows through their ILogMessage implementation.
		Dim allMessages = New ILogMessage() {Me}.Union(Me.AllCalledActions).Union(Me.AllLogMessages).OrderBy(Function(m) m.Date).ToList
		For Each m In allMessages
			Dim tr = table.AddElement(New XElement(XName.Get("tr")))
			Dim tdDate = tr.AddElement(New XElement(XName.Get("td")))
			' Under testing the date is left blank and the duration is forced to 0, which keeps
			' the output identical between runs.
			If Not CurrentDomain.IsTesting Then
				tdDate.AddText(m.Date.ToString)
			End If
			Dim tdText = tr.AddElement(New XElement(XName.Get("td")))
			tdText.AddText(m.Text)
			Dim tdDuration = tr.AddElement(New XElement(XName.Get("td")))
			' Error rows get bg-danger and no duration, even when the row is an action. Other
			' actions get bg-info and their duration rounded by CInt, so 12.6 seconds shows as "13
			' s.".
			If m.TextStyle = MessageStyleEnum.Error Then
				tdDate.AddClass("bg-danger")
				tdText.AddClass("bg-danger")
				tdDuration.AddClass("bg-danger")
			ElseIf TypeOf m Is EngineAction Then
				tdDate.AddClass("bg-info")
				tdText.AddClass("bg-info")
				tdDuration.AddClass("bg-info")
				Dim seconds = CInt(CType(m, EngineAction).Duration.TotalSeconds)
				If CurrentDomain.IsTesting Then seconds = 0
				tdDuration.AddText($"{seconds} s.")
			End If
		Next
		Return doc
	End Function
	Public Function ActionDescription() As String
		Dim builder = New System.Text.StringBuilder
		builder.AppendLine(ToString)
		' Each nesting level is indented by Tabulado, and null sub-actions are skipped.
		For Each subAction In Me.SubActions.Where(Function(a) a IsNot Nothing)
			builder.AppendLine(subAction.ActionDescription.Tabulado)
		Next
		Return builder.ToString
	End Function
#End Region

	Private LogLocation As IFileLocation

	''' <summary>
	''' Does nothing by default. It is an overridable hook for subclasses.
	''' </summary>
	Public Overridable Sub DoFinally(engine As EngineContext)

	End Sub

End Class
