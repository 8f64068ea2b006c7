' Backs up one SQL Server database to a dated .bak file, optionally swaps it for a zip, copies the
' result to a second location, then deletes old dated backups. Invoke runs these steps in that
' order, with the rotation step last. Purgue finds existing backups by probing the expected
' filename for each recent day. It passes those dates to the rotation and deletes the files for
' the dates it returns. Filenames are "<db> <date>.<ext>", so the same day always maps to the same
' file.
Imports Sydadex.Sql
Imports System
Imports System.IO
Imports System.Linq
Imports ValmeZo
Public Class BackupDatabaseAction
Inherits EngineAction
	Private ReadOnly DatabaseName As String
	Private ReadOnly BackupAction As BackupAction

	Sub New (backup As BackupAction, db As String)
		BackupAction = backup
		DatabaseName = db
	End Sub

#Region "Backup"
	
	Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)

		' One timestamp feeds both the bak and zip names, so both files carry the same date part.
		Dim d = Date.Now
		Dim bak = GetBakFilename(d, jobEngine)
		Backup (bak, jobEngine, logger)

		If BackupAction.ZipFiles Then
			Dim zip = GetZipFilename (d, jobEngine)
			' Removes an earlier zip from the same day before the new one is written.
			zip.DeleteIfExists
			bak.ZipTo(zip, jobEngine)
			bak.Delete
			' From here on bak refers to the zip, so the copy step below ships the compressed
			' file.
			bak = zip
			logger.WriteLine (String.Format(Language.Literals.TheBackupHasBeenCompressedColonParameter, bak.Name))
		End If

 		Dim dir As IDirectoryLocation = BackupAction.ActualBakLocation(jobEngine)
		If dir IsNot Nothing Then
			Dim dest As IFileLocation = dir.Combine(bak.Name)
			bak.CopyTo (dest)
			' bak2 is used only for its name: the database name alone with the same extension,
			' e.g. "Sales.zip" beside "Sales <date>.zip". The destination therefore holds both a
			' dated copy and a fixed-name latest copy.
			Dim bak2 = Sydadex.Sql.Combine(bak.Directory, DatabaseName).SetExtension(bak.FileExtension)
			Dim dest2 As IFileLocation = dir.Combine(bak2.Name)
			bak.CopyTo (dest2)
		End If

		' Purging runs after the new file exists, so today's backup is counted among the existing
		' ones.
		Me.Purgue (jobEngine, logger)

	End Sub

	Sub Backup (output As FileInfo, jobEngine As EngineContext, logger As SydadexLogger)

		output.Directory.CreateIfNotExists

		' Single quotes in the path are doubled for the T-SQL string literal. WITH INIT overwrites
		' any backup sets already in the file, and CHECKSUM makes SQL Server verify page checksums
		' while writing.
		Dim sql As String = $"BACKUP DATABASE {DatabaseName.EncorchetaSiToca} TO DISK='{output.FullName.Replace("'", "''")}' WITH INIT,CHECKSUM"
		sql = $"SQL `{sql}`" 
		BackupAction.Connection.ExecuteNonQuerySydadexSql (sql, jobEngine)
		logger.WriteLine (String.Format(Language.Literals.TheBackUpHasBeenCreatedColonParameter, output.Name))

	End Sub

#End Region

#Region "Purgue"

	Sub Purgue (jobengine As EngineContext, logger As SydadexLogger)

		If BackupAction.Rotation Is Nothing Then
			If logger IsNot Nothing Then logger.WriteLine (Language.Literals.RotationSchemeNotDefined) : Exit Sub
		ElseIf Me.DatesToPurgue(jobengine).Count = 0 Then
			If logger IsNot Nothing Then logger.WriteLine (Language.Literals.ThereAreNoOldBackupsPendingToDelete) : Exit Sub
		Else
			For Each d In Me.DatesToPurgue (jobengine)
				' The extension follows the current ZipFiles setting, so backups written under the
				' other setting are neither found nor deleted.
				Dim fi = Me.GetFilename(d, jobengine)
				fi.DeleteIfExists
				If logger IsNot Nothing Then logger.WriteLine (String.Format(Language.Literals.OldBackupDeletedColonParameter, fi.Name))
			Next
		End If

	End Sub

	Function DatesToPurgue (engine As EngineContext) As IEnumerable(Of Date)

		' With no rotation there is nothing to purge, so an empty sequence is returned.
		If BackupAction.Rotation Is Nothing Then Return {}

		Dim allbaks = ExistingBackups(engine)
		Return BackupAction.Rotation.GetDatesToPurge (allbaks)

	End Function

#End Region

#Region "Filename"

	Function GetFilename (d As Date, extension As String, engine As EngineContext) As FileInfo
		Return GetFilename (BackupAction.ActualOutputDirectory(engine), DatabaseName, d, extension)
	End Function

	''' <summary>
	''' Example: db "Sales" with extension "bak" gives "Sales &lt;ToYYYYMMDD of d&gt;.bak" inside
	''' dir.
	''' </summary>
	Shared Function GetFilename (dir As DirectoryInfo, db As String, d As Date, extension As String) As FileInfo
		Return dir.Combine($"{db.ToValidFilename} {d.ToYYYYMMDD}.{extension}")
	End Function

	Function GetBakFilename (d As Date, engine As EngineContext) As FileInfo
		Return GetFilename (d, "bak", engine)
	End Function

	Function GetZipFilename (d As Date, engine As EngineContext) As FileInfo
		Return GetFilename (d, "zip", engine)
	End Function

	''' <summary>
	''' Picks the zip or bak name to match what Invoke leaves on disk.
	''' </summary>
	Function GetFilename (d As Date, engine As EngineContext) As FileInfo
		If BackupAction.ZipFiles Then
			Return GetZipFilename (d, engine)
		Else
			Return GetBakFilename (d, engine)
		End If
	End Function

	Function ExistingBackups (engine As EngineContext) As IEnumerable(Of Date)
		' Probes today and the 999 days before it. Older backups are invisible to the rotation and
		' are never purged. Returned dates are midnight values from Date.Today, matching the
		' day-only filenames.
		Return Enumerable.Range (0, 1000) _
			.Select (Function (i) Date.Today.AddDays (-i)) _
			.ToList _
			.Where (Function(d) GetFilename (d, engine).Exists) _
			.Select (Function (d) d)
	End Function

#End Region

#Region "ToString"
	
	Public Overrides Function ToString() As String
		Return String.Format(Language.Literals.DatabaseParameter, DatabaseName)
	End Function

#End Region

End Class
