' Holds the state one engine run needs (connection, catalog, credentials, directories, timers)
' together with a layered set of named variables kept in an ExpressionStack. Actions run through
' Execute, which keeps a stack of running actions so that nested calls are recorded under their
' caller, and top-level calls go into CalledActions and the shared session list. Variables are
' pushed as ExpressionDictionary layers. StackAndExecute pushes a layer only while a delegate runs
' and checks on exit that the same layer comes off, so pushes and pops must pair. Query,
' evaluation and response work is wrapped in LogStopWatch instances whose counts and milliseconds
' are exposed as properties.
Imports System.IO
Imports Sydadex.Sql
Public Class EngineContext
	Implements IEngineContext
	Public Property Algorythm As String Implements IEngineContext.Algorythm
	Public Property EtlOptions As IEtlOptions Implements IEngineContext.EtlOptions
	''' <summary>
	''' Copies values from Config.Common.Environment through FillWith, so the new context takes only
	''' the environment's non-null values; with no environment it starts blank.
	''' </summary>
	Public Shared Function [Default]() As EngineContext
		Dim engine As New EngineContext
		If Config.Common.Environment IsNot Nothing Then engine.FillWith(Config.Common.Environment)
		Return engine
	End Function

	Public Property Replacements As List(Of Replacement) Implements IEngineContext.Replacements
	Public Iterator Function AllReplacements() As IEnumerable(Of Replacement) Implements IEngineContext.AllReplacements
		If Me.Replacements IsNot Nothing Then
			For Each r In Me.Replacements
				Yield r
			Next
		End If
		Yield ArchitectureVariable
		Yield MachineNameVariable
	End Function

	''' <summary>
	''' Depends on the bitness of the running process, not of the operating system, and is fixed
	''' when the context is constructed.
	''' </summary>
	Private ReadOnly ArchitectureVariable As Replacement = New Replacement("@@ARCHITECTURE", If(Environment.Is64BitProcess, "64", "32"))
	Private ReadOnly MachineNameVariable As Replacement = New Replacement("@@MACHINENAME", Device.ComputerName)


	Private Property ExpressionStack As New ExpressionStack(Me)
	Friend Property PredicateExpressionStack As New Stack(Of IExpression)
	Public Property NumberNonQueriesExecuted As Integer = 0


	Public Property Connection As IDataSource Implements IEngineContext.Connection
	Public Property Catalog As ICatalog Implements IEngineContext.Catalog
	Public Property CatalogFile As IFileLocation Implements IEngineContext.CatalogFile
	Public Property DownloadsDirectory As DirectoryInfo Implements IEngineContext.DownloadsDirectory

	ReadOnly Property CommonCatalog As ICommonCatalog
		Get
			Return DirectCast(Catalog, ICommonCatalog)
		End Get
	End Property
	Public Property NetworkCredentials As IEnumerable(Of HostNetworkCredentials) Implements IEngineContext.NetworkCredentials
	Public Property Proxy As INetworkProxy Implements IEngineContext.Proxy
	Public Property BakDirectory As DirectoryInfo Implements IEngineContext.BakDirectory
	Public Property IsConsole As Boolean Implements IEngineContext.IsConsole
	Public Property MailAccount As SmtpAccount Implements IEngineContext.MailAccount
	Public Property MaxRows As Integer? = Nothing

	''' <summary>
	''' Actions currently executing, innermost on top. Execute uses it to attach children to their
	''' caller, and Cancel walks it.
	''' </summary>
	Friend ReadOnly Stack As New Stack(Of EngineAction)

	Public Property CalledActions As New List(Of EngineAction) Implements IEngineContext.CalledActions
	''' <summary>
	''' Shared by every context in the process, so top-level actions from all contexts accumulate
	''' here.
	''' </summary>
	Public Shared Property SessionCalledActions As New List(Of EngineAction)

	Public Function AllCalledActions() As IEnumerable(Of EngineAction)
		' Walks the whole tree through each action's CalledActions and sorts by
		' StartExecutionDate, giving one chronological list across nesting levels.
		Return CalledActions.AllRecursive(Function(a) a.CalledActions).OrderBy(Function(a) a.StartExecutionDate)
	End Function

	Public Function AllCalledSydadexSqlQueries() As IEnumerable(Of String)
		Return AllCalledActions().OfType(Of Actions.ExecuteQueryAction).Select(Function(q) q.SydadexSqlQuery).ToList
	End Function

	Public Property BakLocation As IDirectoryLocation Implements IEngineContext.BakLocation
	Public Property GitHubToken As IGitHubToken Implements IEngineContext.GitHubToken
	Public Property AmazonKey As IAmazonKey Implements IEngineContext.AmazonKey

	Public Property GoogleCalendar As IGoogleCalendar Implements IEngineContext.GoogleCalendar

	Private ReadOnly ExcepcionesYaInformadas As New List(Of Exception)

	Public Sub Execute(action As EngineAction)
		If action Is Nothing Then Throw New ArgumentNullException("Action")
		' If another action is running, the new one becomes its child, added once even when
		' re-executed. Otherwise it is a root action, recorded both on this context and in the
		' session list.
		If Me.Stack.Count Then
			If Not Me.Stack.Peek.CalledActions.Contains(action) Then
				Stack.Peek.CalledActions.Add(action)
			End If
		Else
			CalledActions.Add(action)
			SessionCalledActions.Add(action)
		End If

		Stack.Push(action)

		Try
			action.Status = ActionStatus.Executing
			If action.Log Is Nothing Then
				action.Log = New SydadexLogger(Me)
			End If

			' This start date is what AllCalledActions sorts on.
			action.StartExecutionDate = SessionInformation.UniqueNow
			action.InvokeAction(Me, action.Log)
			' A cancellation requested while the action ran is turned into an exception, so the
			' status ends as Error and enclosing Execute calls unwind too.
			If action.IsCanceled Then
				Throw New SydadexException(Language.Literals.ActionCanceledByTheUser)
			End If

			action.Status = ActionStatus.Correct
		Catch ex As Exception
			action.ExceptionThrown = ex
			' The same exception is rethrown through every enclosing Execute. This list makes
			' SetException run only at the innermost level that first caught it, while each level
			' still records ExceptionThrown and the Error status.
			If Not ExcepcionesYaInformadas.Contains(ex) Then
				action.SetException(ex)
				ExcepcionesYaInformadas.Add(ex)
			End If
			action.Status = ActionStatus.Error

			Throw
		Finally
			' Runs on success and failure alike. The pop happens before SaveLogIfNeeded, so the
			' stack it receives no longer contains this action; an empty stack there means the
			' action was a root.
			action.EndDate = DateTime.Now
			Stack.Pop()
			action.SaveLogIfNeeded(Me, Stack)
			action.DoFinally(Me)
		End Try
	End Sub

	Public Sub Execute(cronosql As String) Implements IEngineContext.Execute
		' A Nothing script is ignored rather than run as an empty action.
		If cronosql IsNot Nothing Then Execute(New Actions.ExecuteCodeAction(cronosql))
	End Sub

	Public Sub Cancel() Implements IEngineContext.Cancel
		Stack.ForEach(Sub(action) action.Cancel())
	End Sub

	Public Function AllLogMessages() As List(Of LogMessage)
		' Uses only the root actions; each one supplies its own messages, and the result is merged
		' in date order.
		Return CalledActions.SelectMany(Function(a) a.AllLogMessages()).OrderBy(Function(m) m.Date).ToList
	End Function

	Public Function Log() As String Implements IEngineContext.Log
		Dim sb As New Text.StringBuilder
		sb.AppendLine(Language.Literals.FollowingActionsHaveBeenExecutedColon)
		For Each actio In AllCalledActions()
			sb.AppendLine(actio.ToString)
		Next
		sb.AppendLine("===== LOG =====")
		For Each actio In AllLogMessages()
			sb.AppendLine(actio.Text)
		Next
		Return sb.ToString
	End Function

	Friend Function Clone() As EngineContext
		' The serialization round trip copies the serializable properties. The variables are then
		' re-added, one key per pushed layer, so the clone's stack has one single-entry layer for
		' each key.
		Dim r = Me.SydadexSerialize.SydadexDeserialize(Of EngineContext)
		For Each k In Me.Keys
			r.AddVariables(k, Me.Item(k))
		Next
		Return r
	End Function

	Function ActualLogDirectory() As DirectoryInfo
		Dim dir = BakDirectory
		If dir Is Nothing Then Return Nothing
		Return dir.MonthlyDirectory
	End Function
#Region "CurrentStuff"

	Public Property CurrentComponents As StringDictionary(Of CmlComponent) Implements IEngineContext.CurrentComponents

	Public Property CurrentRequest As ServerRequest Implements IEngineContext.CurrentRequest

#End Region
#Region "Variables"

	''' <summary>
	''' A Nothing key gives False instead of reaching the stack.
	''' </summary>
	Public Function ContainsKey(key As String) As Boolean Implements ISydadexDictionary(Of String, IExpression).ContainsKey
		Return key IsNot Nothing AndAlso ExpressionStack IsNot Nothing AndAlso ExpressionStack.ContainsKey(key)
	End Function

	Public Function Item(key As String) As IExpression Implements ISydadexDictionary(Of String, IExpression).Item
		Return Me.ExpressionStack.Item(key)
	End Function

	Public Function GetIfExists(key As String) As IExpression
		Return ExpressionStack.GetIfExists(key)
	End Function

	Public Sub AddVariables(var As ISqlVariable) Implements IEngineContext.AddVariables
		AddVariables(var.ParamKey, var.Expression)
	End Sub

	Public Sub AddVariable(key As String, value As Object) Implements IEngineContext.AddVariable
		' Converts an arbitrary value into an expression before it is stacked.
		Dim expr = DirectCast(Sydadex.Sql.CreateFrom(GetType(IExpression), value), IExpression)
		AddVariables(key, expr)
	End Sub


	''' <summary>
	''' Each call pushes a new one-entry layer rather than updating an existing one, so how a key is
	''' resolved depends on the ExpressionStack.
	''' </summary>
	Public Sub AddVariables(key As String, expr As IExpression) Implements IEngineContext.AddVariables
		Dim dic As New ExpressionDictionary
		dic.Add(key, expr)
		AddVariables(dic)
	End Sub

	Public Sub AddVariables(source As StringDictionary(Of String)) Implements IEngineContext.AddVariables
		Dim dic As New ExpressionDictionary
		If source IsNot Nothing Then
			For Each k In source.Keys
				' AddOrUpdate means a repeated key keeps its last value. A Nothing source still
				' pushes an empty layer.
				dic.AddOrUpdate(k, source(k).ToExpression)
			Next
		End If
		AddVariables(dic)
	End Sub

	Public Sub AddVariables(dic As ExpressionDictionary) Implements IEngineContext.AddVariables
		' A Nothing dictionary pushes no layer at all.
		If dic IsNot Nothing Then
			ExpressionStack.Push(dic)
		End If
	End Sub

	Public Sub AddVariables(dic As IEnumerable(Of ExpressionDictionary))
		For Each dic2 In dic
			AddVariables(dic2)
		Next
	End Sub

	Public Sub AddVariables(queries As IEnumerable(Of ISydadexConsulta)) Implements IEngineContext.AddVariables
		If queries IsNot Nothing Then
			For Each q In queries
				AddVariables(q.ToExpressionDictionary(Me))
			Next
		End If
	End Sub

	Public Function Keys() As IEnumerable(Of String) Implements IEngineContext.Keys
		Return (ExpressionStack?.Keys).EmptyIfNull
	End Function

	Public Function ApplyValues(query As ISydadexConsulta) As ISydadexConsulta Implements IEngineContext.ApplyValues
		Return DirectCast(ApplyValues(query.ToInstruction.Cast(Of ScriptNode)), ISydadexConsulta)
	End Function

	Public Function ApplyValues(query As ScriptNode) As IInstruccion Implements IEngineContext.ApplyValues
		' With no variables, the query is returned as given and not reparsed. Otherwise values are
		' substituted from the merged dictionary and the text is parsed back into one instruction.
		If Keys.Count <> 0 Then
			query = ExpressionStack.Dictionary.ApplyValues(query).ParseSingle(Me)
		End If
		Return query
	End Function

	Public Sub StackAndExecute(dic As ExpressionDictionary, action As Action) Implements IEngineContext.StackAndExecute
		AddVariables(dic)
		Try
			action.Invoke()
		Finally
			' The pop runs even when the action throws. If the action left an extra layer pushed,
			' the popped layer is not dic and NotExpectedException is raised.
			If ExpressionStack.Pop IsNot dic Then Throw New NotExpectedException
		End Try
	End Sub
	Public Function StackAndExecuteFunction(Of T)(dic As ExpressionDictionary, action As Func(Of T)) As T Implements IEngineContext.StackAndExecuteFunction
		AddVariables(dic)
		Try
			Return action.Invoke()
		Finally
			If ExpressionStack.Pop IsNot dic Then Throw New NotExpectedException
		End Try
	End Function

	''' <summary>
	''' Builds one layer from the variables' names and expressions, then stacks it for the action.
	''' </summary>
	Public Sub StackAndExecute(props As IEnumerable(Of ISqlVariable), action As Action) Implements IEngineContext.StackAndExecute
		Dim dic As New ExpressionDictionary
		For Each p In props
			dic.Add(p.Name, p.Expression)
		Next
		StackAndExecute(dic, action)
	End Sub

	Public Sub StackRowAndExecute(row As DataRow, action As Action)
		' The row's columns become one variable layer while the action runs.
		Dim dic As ExpressionDictionary = row.ToExpressionDictionary
		StackAndExecute(dic, action)
	End Sub

	Public Function Simplify(exp As IExpression) As IExpression Implements IEngineContext.Simplify
		Try
			' Simplifies against the merged variable dictionary. A Nothing expression gives
			' Nothing.
			Return If(exp IsNot Nothing, exp.Simplify(ExpressionDictionary), Nothing)
		Catch ex As Exception
			Throw ex
		End Try
	End Function

#End Region
	Public ReadOnly Property ExpressionDictionary As ExpressionDictionary Implements IEngineContext.ExpressionDictionary
		Get
			Return Me.ExpressionStack.Dictionary
		End Get
	End Property

	''' <summary>
	''' Each Start or Eval call times the work on the chosen watch, which feeds the count and
	''' millisecond properties below.
	''' </summary>
	Friend ReadOnly StopWatches As New StopWatches
	Private ReadOnly ResponseStopwath As New LogStopWatch
	Private ReadOnly QueryStopwath As New LogStopWatch
	Private ReadOnly EvaluateStopwath As New LogStopWatch

	Public ReadOnly OtroStopwath1 As New LogStopWatch
	Public ReadOnly OtroStopwath2 As New LogStopWatch
	Public Function StartOtro2(Of T)(action As Func(Of T)) As T
		Return StopWatches.Start(Of T)(OtroStopwath2, action)
	End Function
	Public Function StartOtro(Of T)(action As Func(Of T)) As T
		Return StopWatches.Start(Of T)(OtroStopwath1, action)
	End Function

	Public Function StartEvaluate(Of T)(expr As IExpression) As T
		Return StopWatches.Eval(Of T)(EvaluateStopwath, expr, Me)
	End Function

	Public Function StartQuery(sql As String, conexion As Conexion) As DataTable
		' The query is run with MaxRows passed to the connection and timed on the query watch,
		' which also feeds QueriesCount.
		Return StopWatches.Start(Of DataTable)(QueryStopwath, Function() conexion.ExecuteQuery(sql, MaxRows))
	End Function

	Public Function StartResponse(converter As CmlConverter) As IEnumerable(Of Xml.Linq.XNode) Implements IEngineContext.StartResponse
		' ToList forces the whole evaluation inside the timed call, so ResponseTime covers
		' producing the nodes and not just building a lazy sequence.
		Return StopWatches.Start(Of IEnumerable(Of Xml.Linq.XNode))(ResponseStopwath, Function() converter.Evaluate(Me).ToList)
	End Function

	Public ReadOnly Property EvaluationsCount As Integer Implements IEngineContext.EvaluationsCount
		Get
			Return EvaluateStopwath.Count
		End Get
	End Property
	Public ReadOnly Property EvaluationsTime As Long Implements IEngineContext.EvaluationsTime
		Get
			Return EvaluateStopwath.ElapsedMilliseconds
		End Get
	End Property
	Public ReadOnly Property ResponseTime As Long Implements IEngineContext.ResponseTime
		Get
			Return ResponseStopwath.ElapsedMilliseconds
		End Get
	End Property
	Public ReadOnly Property QueriesCount As Integer Implements IEngineContext.QueriesCount
		Get
			Return QueryStopwath.Count
		End Get
	End Property
	Public ReadOnly Property QueryTime As Long Implements IEngineContext.QueryTime
		Get
			Return QueryStopwath.ElapsedMilliseconds
		End Get
	End Property
	Public Property SqlDialect As SqlDialect
	Public Sub FillWith(engine2 As IEngineContext) Implements IEngineContext.FillWith
		' For each IEngineContext property, a value is copied from engine2 only when this
		' context's value is null and engine2's is not. For example, a Connection already set here
		' is kept, while a missing Catalog is taken from engine2. Enumerable-typed properties such
		' as Replacements and NetworkCredentials are never copied.
		For Each pro In GetType(IEngineContext).GetAllProperties
			If pro.PropertyType.IsEnumerableType() Then Continue For
			If Not pro.IsNull(Me) Then Continue For

			Dim value = pro.Get(engine2)
			If value IsNot Nothing Then
				pro.Set(Me, value)
			End If

		Next
	End Sub
End Class
