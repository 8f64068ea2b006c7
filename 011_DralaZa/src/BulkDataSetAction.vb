' Loads XML data files into SQL tables through the engine. BulkXmlAction reads one file into a
' DataSet, ensures the target schema exists, and runs one BulkDataTableAction per table, keeping
' each one in LoadedTables. BulkXmlSetAction lists the files matching Pattern under Directory,
' ordered by modification date, and drops those named by the SkipFiles query. It builds one
' numbered BulkXmlAction per remaining file, plus a CreateMergeViewAction. Its Invoke creates the
' target database when one is named, recomputes the skip names before reading its sub-actions, and
' hands its connection to each BulkXmlAction.
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports System.IO
<Sdl("BULK XML")>
<Category("Bulk")>
Public Class BulkXmlAction
    Inherits EngineAction
    Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled

    Public Property File As FileInfo
    Public Property SchemaFile As FileInfo
    Public Property TargetSchema As String
    Public Property Connection As IDataSource
    Public Property CleanMode As CleanTableMode = CleanTableMode.Truncate

    ''' <summary>
    ''' Filled in execution order with every table action that Invoke runs; it is never cleared, so
    ''' a second Invoke appends to the same list.
    ''' </summary>
    Friend LoadedTables As New List(Of BulkDataTableAction)

    Public Property TablePrefix As String

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        ' Checks run in order: no file, then a file absent at call time, then no target schema;
        ' each one raises ArgumentNullException with a message from Literals.
        If File Is Nothing Then Throw New ArgumentNullException(Literals.XmlFileNotSpecified)
        If Not File.ExistsNow() Then Throw New ArgumentNullException(String.Format(Literals.TheFileDoesNotExistsParameterBetweenParentheses, File.FullName))
        If TargetSchema Is Nothing Then Throw New ArgumentNullException(Literals.TargetSchemaNotSpecified)

        ' The DataSet is inferred from File together with SchemaFile and is disposed only after
        ' every table in it has been loaded.
        Using data As DataSet = File.InferDataset(SchemaFile)
            logger.WriteLine(Literals.DatasetRead)
            Connection.CreateSchemaIfNotExist(TargetSchema, engine)
            For Each t As DataTable In data.Tables
                ' The prefix and table name are joined with a space and trimmed next. With no
                ' prefix, " Orders" becomes "Orders"; with prefix "003", it becomes "003 Orders".
                ' Schema and table then go through EncorchetaSiToca and are joined as
                ' schema.table.
                Dim tn As String = TablePrefix & " " & t.TableName
                Dim name As String = $"{TargetSchema.EncorchetaSiToca}.{tn.Trim.EncorchetaSiToca}"
                Dim adt As New BulkDataTableAction() With {.Data = t, .CleanMode = CleanMode, .TargetTable = name.ToIdentifier, .Connection = Connection}
                ' Each table is executed before the next is built, so tables load one at a time in
                ' DataSet order.
                engine.Execute(adt)
                LoadedTables.Add(adt)
            Next
        End Using
    End Sub

    Public Overrides Function ToString() As String
        ' With no file, the null-conditional gives an empty name and the text ends after the
        ' colon; otherwise the size from Mb is appended.
        If File Is Nothing Then
            Return $"BULK XML: {File?.FullName}"
        Else
            Return $"BULK XML: {File.FullName} ({File.Mb} Mb.)"
        End If
    End Function

End Class

<Sdl("BULK XML SET")>
<Category("Bulk")>
Public Class BulkXmlSetAction
    Inherits EngineAction
    Implements IBackableAction

    Public Property Directory As DirectoryInfo
    Public Property SchemaFile As FileInfo
    Public Property Pattern As String = "*.xml"
    Public Property TargetDatabase As String
    ''' <summary>
    ''' Every per-file BulkXmlAction built in CreateActions receives this same schema.
    ''' </summary>
    Public Property TargetSchema As String = "xml"
    Public Property CleanMode As CleanTableMode = CleanTableMode.Truncate
    ''' <summary>
    ''' Es un query opcional que se debe ejecutar contra el sistema
    ''' para determinar qué ficheros de datos hay que omitir a la
    ''' hora de cargar.
    ''' </summary>
    Public Property SkipFiles As ISydadexConsulta
    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled

    ''' <summary>
    ''' Devuelve los ficheros que pretende cargar. En this.SkipFiles se
    ''' define, en su caso, una consulta que se ejecutará para determinar
    ''' ficheros que hay que omitir a la hora de cargar.
    ''' </summary>
    Public Function XmlFiles() As IEnumerable(Of FileInfo)
        ' The file list is read and sorted once, then cached, so files appearing later are not
        ' seen. The skip filter, however, is applied on every call against the current SkipNames.
        If Me._XmlFiles Is Nothing Then
            Me._XmlFiles = Directory.GetFilesAllDirectories(Pattern).OrderBy(Function(f) f.ModificationDate).ToList
        End If
        Return Me._XmlFiles.Where(Function(f) Not SkipNames.Contains(f.Name))
    End Function
    Private _XmlFiles As IEnumerable(Of FileInfo)

    Public Function Mb() As Double
        ' Skipped files are excluded from the total, since the sum runs over the filtered
        ' XmlFiles.
        Return Me.XmlFiles.Sum(Function(f) f.Mb)
    End Function

    Public Function Connection(engine As EngineContext) As IDataSource
        ' Returns Nothing when no TargetDatabase is set; otherwise it clones the engine connection
        ' with TargetDatabase as its default database.
        If TargetDatabase IsNot Nothing Then
            Return engine.Connection.CloneWithDefaultDatabase(TargetDatabase)
        Else
            Return Nothing
        End If
    End Function

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        Dim conn As IDataSource = Connection(engine)
        If conn IsNot Nothing Then
            Call New CreateDatabaseAction(TargetDatabase).Execute(engine)
        End If
        ' Skip names must be ready before SubActions is read below, because the sub-actions are
        ' built from the filtered XmlFiles.
        CalculateSkipNames(engine)
        logger.WriteLine(String.Format(Literals.LoadOfParameterFilesStartsParenthesesParameterMb, Me.XmlFiles.Count, Me.Mb))
        ' A count of zero means no file remained after skipping, since any remaining file also
        ' brings the merge view action.
        If MyBase.SubActions.Count = 0 Then
            logger.WriteLine(Literals.ThereIsNoFilePendingToLoad)
        Else
            For Each action As EngineAction In MyBase.SubActions
                ' Only the per-file actions receive the connection; the merge view action runs as
                ' built.
                If TypeOf action Is BulkXmlAction Then
                    CType(action, BulkXmlAction).Connection = conn
                End If
                engine.Execute(action)
            Next
        End If
    End Sub

    Private SkipNames As New HashSet(Of String)
    ''' <summary>
    ''' Rebuilds SkipNames from the first column of each row returned by SkipFiles. Entries are
    ''' compared with FileInfo.Name, the file name without its folder, and duplicates collapse in
    ''' the HashSet. Without SkipFiles the set stays empty and no file is skipped.
    ''' </summary>
    Private Sub CalculateSkipNames(engine As EngineContext)
        Me.SkipNames.Clear()
        MyBase.ForgetSubActions()
        If Me.SkipFiles IsNot Nothing Then
            Dim dt As DataTable = Me.SkipFiles.Execute(engine)
            For Each dr As DataRow In dt.Rows
                Me.SkipNames.Add(CStr(dr(0)))
            Next
        End If
    End Sub

    Public Overrides Function ToString() As String
        Return $"BULK XML SET ({XmlFiles.Count} files, {Mb()} Mb.)"
    End Function


#Region "Subactions"
    ''' <summary>
    ''' Devuelve todos los subactions necesarios para cargar los determinados ficheros.
    ''' </summary>
    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        Dim i As Integer = 0
        ' The width is one digit more than the file count needs: 12 files give "D3", so prefixes
        ' run 001 to 012 and sort in load order.
        Dim formato As String = "D" & (Me.XmlFiles.Count.ToString.Length + 1)
        For Each item In Me.XmlFiles
            i += 1
            Yield New BulkXmlAction With {
            .File = item,
            .SchemaFile = Me.SchemaFile,
            .TargetSchema = Me.TargetSchema,
            .CleanMode = Me.CleanMode,
            .TablePrefix = i.ToString(formato)
        }
        Next
        ' The integer count acts as the condition, so the merge view is added only when at least
        ' one file remains.
        If Me.XmlFiles.Count Then
            Yield New CreateMergeViewAction(Me)
        End If
    End Function
#End Region

End Class
