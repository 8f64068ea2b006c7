' Creates a cube's SQL Server database in three ordered steps: make sure the database exists, make
' sure the cube's schema exists, then fill one table per atomic query. The top action runs its
' three sub-actions through the engine context in that order. The tables action fans out to one
' table action per query. Each table action either reads rows from the source catalog and
' bulk-copies them, or builds a local bulk insert from the query's parsed SQL. CreateActions in
' each class returns the same instances that Invoke runs.
Imports ValmeZo
Imports Sydadex.Sql

Public Class CreateCubeDataBaseAction
	Inherits EngineAction

	Sub New(cube As Cube)
		Me.Cube = cube
		' DirectCast throws InvalidCastException when the cube's connection is not a
		' DatasourceSqlServer, so only SQL Server connections are accepted here.
		With DirectCast(Me.Cube.Connection, DatasourceSqlServer)
			Me.DataBaseAction = New CreateIfNotExistsAction(DataBaseObjectTypes.Database, .DatabaseName)
		End With
		Me.SchemaAction = New CreateIfNotExistsAction(DataBaseObjectTypes.Schema, Me.Cube.DataBaseSchema)
		Me.TablesAction = New CreateCubeDataBaseTablesAction(Me.Cube)
	End Sub

	Private ReadOnly DataBaseAction As CreateIfNotExistsAction
	Private ReadOnly SchemaAction As CreateIfNotExistsAction
	Private ReadOnly TablesAction As CreateCubeDataBaseTablesAction
	Private ReadOnly Cube As Cube

	Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
		' The order follows containment: the database first, then the schema inside it, then the
		' tables inside that schema.
		Try
			jobEngine.Execute(Me.DataBaseAction)

			jobEngine.Execute(Me.SchemaAction)

			jobEngine.Execute(Me.TablesAction)

			logger.WriteLine(Language.Literals.TheCubeHasBeenGeneratedCorrectly)
		Catch ex As Exception
			logger.WriteLine(Language.Literals.ErrorOccurredDuringCubeCreation)
			logger.WriteLine(ex.Message)
			Throw
		End Try
	End Sub

	Public Overrides Function ToString() As String
		Return Language.Literals.CubeGeneration
	End Function

	''' <summary>
	''' Returns the instances held in the fields, so this list matches exactly what Invoke executes.
	''' </summary>
	Protected Overrides Function CreateActions() As IEnumerable(Of EngineAction)
		Return New List(Of EngineAction) From {Me.DataBaseAction,
																					 Me.SchemaAction,
																					 Me.TablesAction}
	End Function

End Class

Public Class CreateCubeDataBaseTableAction
	Inherits EngineAction

	Sub New(cube As Cube, aq As IAtomicQuery)
		Me.Cube = cube
		Me.AtomicQuery = aq
		' The read and bulk sub-actions exist only for an Sydadex server source. Otherwise
		' they stay Nothing, and Invoke builds a local bulk insert instead.
		If Me.Cube.IsSydadexServerSource Then
			Me.ReadDataAction = New GetSelectDataAction(Me.Cube.SourceCatalog, aq.SydadexSql, String.Format(Language.Literals.ObtainDataParameterBetweenParentheses, aq.Name))
			' The target is the cube schema and the query name joined with a dot, for example
			' schema S and query Q give S.Q.
			Me.BulkDataAction = New BulkDataTableAction With {.TargetTable = $"{cube.DataBaseSchema.EncorchetaSiToca}.{Me.AtomicQuery.Name.EncorchetaSiToca}".ToIdentifier,
									.Connection = cube.Connection,
									.CleanMode = CleanTableMode.OneStepDeleteMode}
		End If
	End Sub

	Private ReadOnly Cube As Cube
	Private ReadOnly AtomicQuery As IAtomicQuery
	Private ReadDataAction As GetSelectDataAction
	Private BulkDataAction As BulkDataTableAction

	Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)

		Dim bulkAction As EngineAction

		If Me.Cube.IsSydadexServerSource Then
			' The data is read when the action runs, not when it is built, so each run bulk-copies
			' the source rows as they are at that moment.
			Me.BulkDataAction.Data = Me.ReadDataAction.Get(jobEngine)
			bulkAction = Me.BulkDataAction
		Else
			' A new BulkInsertTableAction is built on every run. DropIfExists and
			' CreateIfNotExists are both True, so the target table is rebuilt from the parsed
			' statement.
			bulkAction = LocalBulkAction(jobEngine)
		End If

		jobEngine.Execute(bulkAction)

	End Sub

	Private Function LocalBulkAction(jobEngine As EngineContext) As EngineAction

		Dim stms = Me.AtomicQuery.SydadexSql.ParseSingleSentence

		Return New BulkInsertTableAction With {.TargetTable = $"{Me.Cube.DataBaseSchema.EncorchetaSiToca}.{Me.AtomicQuery.Name.EncorchetaSiToca}".ToIdentifier,
			.Data = stms,
			.Connection = jobEngine.Connection,
			.Source = Me.Cube.SourceCatalog.DataSource,
			.DropIfExists = True,
			.CreateIfNotExists = True}

	End Function

	Public Overrides Function ToString() As String
		Return Me.AtomicQuery.Name
	End Function

	''' <summary>
	''' In the local case the bulk action exists only inside Invoke, so this returns an empty list.
	''' </summary>
	Protected Overrides Function CreateActions() As IEnumerable(Of EngineAction)

		Dim acciones As List(Of EngineAction) = New List(Of EngineAction)

		If Me.Cube.IsSydadexServerSource Then
			acciones.Add(Me.ReadDataAction)
			acciones.Add(Me.BulkDataAction)
		End If

		Return acciones

	End Function

End Class

Public Class CreateCubeDataBaseTablesAction
	Inherits EngineAction

	Sub New(cube As Cube)
		' ToList builds the actions once. Without it, every enumeration of Select would create new
		' instances, and Invoke and CreateActions would see different objects.
		Me.Actions = cube _
			.AtomicQueries _
			.Select(Function(q) New CreateCubeDataBaseTableAction(cube, q)) _
			.ToList
	End Sub


	Private ReadOnly Actions As IEnumerable(Of EngineAction)

	Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)

		' Tables are filled in the order of the cube's AtomicQueries. The first exception stops
		' the loop, and the success line is then never logged.
		For Each action In Me.Actions
			jobEngine.Execute(action)
		Next

		logger.WriteLine(Language.Literals.AllTablesHaveBeenGeneratedCorrectly)

	End Sub

	Protected Overrides Function CreateActions() As IEnumerable(Of EngineAction)
		Return Me.Actions
	End Function

	Public Overrides Function ToString() As String
		Return Language.Literals.CreateTables
	End Function

End Class
