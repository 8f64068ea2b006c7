' Builds one view per source table name, combining with UNION ALL every table that the XML bulk
' actions of a set have loaded under that name. Loaded tables are grouped by SourceTableName, and
' each view is named TargetSchema.tableName. Each part of a view selects the table's columns, with
' two literal columns in front that record the XML file's relative directory and file name. All
' statements are built and written to temp files before any is executed on the set's connection.
Imports ValmeZo
Imports Sydadex.Sql

Friend Class CreateMergeViewAction
	Inherits EngineAction

	Sub New(setAction As BulkXmlSetAction)
		Me.BulkXmlSetAction = setAction
	End Sub

	Public Property BulkXmlSetAction As BulkXmlSetAction

	Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
		Dim cnn = Me.BulkXmlSetAction.Connection(engine)
		Dim bulkXmlActions = Me.BulkXmlSetAction _
			.SubActions() _
			.Where(Function(i) TypeOf i Is BulkXmlAction) _
			.Select(Function(i) DirectCast(i, BulkXmlAction)) _
			.ToList

		Dim allTables = bulkXmlActions _
			.SelectMany(Function(b) b.LoadedTables) _
			.ToList

		Dim allTablesList = allTables.GroupBy(Function(bulk) bulk.SourceTableName, Function(tableName, a) New With {.tableName = tableName, .tableGroup = a}).ToList

		Dim createStms = New List(Of String)

		For Each pair In allTablesList
			Dim sb = New System.Text.StringBuilder
			Dim targetViewname = $"{Me.BulkXmlSetAction.TargetSchema}.{pair.tableName}"

			sb.AppendLine($"CREATE OR REPLACE VIEW {targetViewname}")
			sb.AppendLine("COMBINE WITH UNION ALL")

			Dim parts = New List(Of String)
			For Each p In pair.tableGroup
				' Single throws when a loaded table belongs to no bulk action or to more than one.
				Dim bulkXmlAction = bulkXmlActions.Single(Function(b) b.LoadedTables.Contains(p))
				' The trailing backslash is trimmed from the directory path before it is stored in
				' the SourceDirectory literal.
				Dim sourceDirectory = Me.BulkXmlSetAction.Directory.RutaRelativa(bulkXmlAction.File.Directory).TrimEnd("\"c)
				Dim sourceFileName = bulkXmlAction.File.Name
				Dim targetAlias = p.TargetTable.FullName.DividePorPuntosConsiderandoCorchetes.Last.EncorchetaSiToca
				Dim targetTable = p.TargetTable
				Dim columns = p.Columns _
					.Select(Function(s) s.EncorchetaSiToca) _
					.ToList

				' Inserting at positions 0 and 1 puts SourceDirectory and SourceFile ahead of the
				' data columns in every part.
				columns.Insert(0, $"{SqlStringLiteral(sourceDirectory)} SourceDirectory")
				columns.Insert(1, $"{SqlStringLiteral(sourceFileName)} SourceFile")

				parts.Add($"{targetAlias} AS (SELECT {String.Join(",", columns)} FROM {targetTable})" _
					.Tabulado)
			Next
			' The parts are separated by a comma and a line break, giving name AS (SELECT ...),
			' name AS (SELECT ...).
			sb.Append(String.Join("," & vbCrLf, parts))

			Dim view = sb.ToString

			logger.WriteInTempFile(view, engine)

			createStms.Add(view)
		Next

		For Each createStm In createStms
			logger.WriteLine(Language.Literals.ViewCreation)
			cnn.ExecuteNonQuerySydadexSql(createStm, engine)
		Next
	End Sub

	Private Shared Function SqlStringLiteral(value As String) As String
		' Quotes are doubled inside the literal, so O'Brien becomes 'O''Brien', and Nothing
		' becomes ''.
		Return "'" & If(value, String.Empty).Replace("'", "''") & "'"
	End Function

End Class
