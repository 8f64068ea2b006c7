' Loads worksheets from Excel files into tables of a target database schema through an ODBC
' driver. The container actions build child actions in CreateActions and run their SubActions in
' Invoke, and each load ends in a BulkOdbcTableAction. BulkExcelAction loads the named tables of
' one file through one BulkExcelTableAction per table. BulkExcelDirectoryAction makes one
' BulkExcelFileAction per .xlsx file, and that action loads every table the driver reports.
' BulkExcelSetAction makes one BulkExcelAction per ExcelTable entry. Children keep a reference to
' their parent and read its settings when they run.
Imports ValmeZo
Imports Sydadex.Sql

<SDL("BULK EXCEL")>
<Category("Bulk")>
Public Class BulkExcelAction
    Inherits EngineAction
    Implements IBackableAction
    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled

    ''' <summary>
    ''' ODBC driver name, placed into the connection string that SourceConnection builds.
    ''' </summary>
    Public Property Driver As String = "{Microsoft Excel Driver (*.xls, *.xlsx, *.xlsm, *.xlsb)}"
    Public Property ExcelFile As IO.FileInfo
    Public Property CleanMode As CleanTableMode = CleanTableMode.Truncate
    Public Property CreateIfNotExists As Boolean = True
    Public Property TargetSchema As String = "excel"
    Public Property CommandTimeout As Integer = 30
    Public Property Tables As IEnumerable(Of ExcelTable)
    Public Property SkipEmptyTables As Boolean = False

    Protected Overrides Sub Invoke(engine As EngineContext, logger As Common.SydadexLogger)
        ' ExcelFile must be set and must exist before any table is read. Tables is only checked
        ' here, when the action runs.
        If Not ExcelFile.Exists Then Throw New IO.FileNotFoundException(Language.Literals.TheSourceExcelFileNotExists)
        If Tables Is Nothing Then Throw New SydadexException(Language.Literals.TablesBetweenQuotesPropertyMustBeDefined)
        ' The schema must exist before the children run, because every target name is written as
        ' TargetSchema plus a table name.
        engine.Connection.CreateSchemaIfNotExist(TargetSchema, engine)
        For Each item In MyBase.SubActions
            engine.Execute(item)
        Next
    End Sub
    Protected Overrides Function CreateActions() As IEnumerable(Of EngineAction)
        ' Makes one child per ExcelTable entry, in the order given. ToList fixes the list when the
        ' children are created.
        Return Tables.Select(Function(t) New BulkExcelTableAction(Me, t)).ToList
    End Function

    Public Overrides Function ToString() As String
        Return "BULK EXCEL " & ExcelFile.FullName
    End Function

    ''' <summary>
    ''' Each read calls ExcelOdbcConnection with the current Driver, so changes to Driver or
    ''' ExcelFile take effect on the next read.
    ''' </summary>
    Public ReadOnly Property SourceConnection As DatasourceGeneric
        Get
            Return ExcelFile.ExcelOdbcConnection(Driver)
        End Get
    End Property

End Class

Public Class BulkExcelTableAction
    Inherits EngineAction

    Public ReadOnly Property BulkExcel As BulkExcelAction
    Public ReadOnly Property ExcelTable As ExcelTable
    Public Sub New(parent As BulkExcelAction, tableName As ExcelTable)
        BulkExcel = parent
        Me.ExcelTable = tableName

    End Sub
    ''' <summary>
    ''' Source and target names come from the ExcelTable. Connection, clean mode, table creation,
    ''' empty-table skipping and timeout all come from the parent BulkExcelAction.
    ''' </summary>
    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As Common.SydadexLogger)
        Dim tableSource As String = ExcelTable.Name
        ' With Name "Sheet1" and no TargetTableName, the target becomes TargetSchema "excel" plus
        ' "Sheet1" passed through Encorcheta.
        Dim tableTarget As String = ExcelTable.ActualTargetTableName
        logger.WriteLine(String.Format(Language.Literals.ReadyToExtractAndLoadTableDataParameter, tableSource))
        Dim sourceTables = BulkExcel.SourceConnection.GetTablesAndViews.ToList
        Dim actualTableTarget As String = $"{BulkExcel.TargetSchema}.{tableTarget.Encorcheta}"
        Dim actualTableSource As String = tableSource.EncorchetaSiToca
        Dim bulkAction As New BulkOdbcTableAction(BulkExcel.SourceConnection, actualTableSource, actualTableTarget, BulkExcel.CleanMode, BulkExcel.CreateIfNotExists, BulkExcel.SkipEmptyTables, BulkExcel.CommandTimeout)
        jobEngine.Execute(bulkAction)

    End Sub
    Public Overrides Function ToString() As String
        Return "BULK " & ExcelTable.Name
    End Function
End Class

<SDL("BULK EXCEL DIRECTORY")>
<Category("Bulk")>
Public Class BulkExcelDirectoryAction
    Inherits EngineAction
    Implements IBackableAction
    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled
    Public Property Driver As String = "{Microsoft Excel Driver (*.xls, *.xlsx, *.xlsm, *.xlsb)}"
    Public Property Directory As IO.DirectoryInfo
    Public Property CleanMode As CleanTableMode = CleanTableMode.Truncate
    Public Property CreateIfNotExists As Boolean = True
    Public Property TargetSchema As String = "excel"
    Public Property ExcludeTables As New List(Of String)
    Public Property SkipEmptyTables As Boolean = False
    Public Property UseExcelFilenameAsTableName As Boolean = False
    Protected Overrides Sub Invoke(engine As EngineContext, logger As Common.SydadexLogger)
        engine.Connection.CreateSchemaIfNotExist(TargetSchema, engine)
        For Each item In MyBase.SubActions
            engine.Execute(item)
        Next
    End Sub

    Public Function ExcelFiles() As IEnumerable(Of IO.FileInfo)
        ' Looks only in the top directory for "*.xlsx" files. ExcludeTables is matched
        ' case-insensitively against the full file name with its extension, so "DATA.XLSX"
        ' excludes "Data.xlsx", but "Data" does not.
        Dim lista1 = Directory.GetFilesTopDirectory("*.xlsx").Select(Function(file) New With {file, .name = file.Name}).Where(Function(entry) Not ExcludeTables.Select(Function(t) t.ToUpperInvariant).Contains(entry.name.ToUpperInvariant))
        Return lista1.Select(Function(entry) entry.file).ToList

    End Function

    Protected Overrides Function CreateActions() As IEnumerable(Of EngineAction)
        ' SkipEmptyTables is copied when each child is created, so later changes on the directory
        ' action do not reach existing children. CommandTimeout stays at the child's default of
        ' 30.
        Return ExcelFiles.Select(Function(t) New BulkExcelFileAction(Me, t) With {.SkipEmptyTables = SkipEmptyTables}).ToList
    End Function
    Public Overrides Function ToString() As String
        Return "BULK EXCEL " & Directory.FullName
    End Function
End Class

Public Class BulkExcelFileAction
    Inherits EngineAction
    Public Property SkipEmptyTables As Boolean
    Public ReadOnly Property BulkExcelDirectory As BulkExcelDirectoryAction
    Public ReadOnly Property ExcelFile As IO.FileInfo
    Public Property CommandTimeout As Integer = 30
    Public Sub New(parent As BulkExcelDirectoryAction, file As IO.FileInfo)
        _BulkExcelDirectory = parent
        Me._ExcelFile = file
    End Sub


    Public ReadOnly Property SourceConnection As DatasourceGeneric
        Get
            ' Driver and Dbq come from the parent's Driver and this file's full path. The property
            ' builds a new DatasourceGeneric on every read.
            Dim sourceConnString = $"Driver={BulkExcelDirectory.Driver};Dbq={ExcelFile.FullName};"
            Return New DatasourceGeneric With {.ConnectionString = sourceConnString}
        End Get
    End Property

    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As Common.SydadexLogger)
        logger.WriteLine(String.Format(Language.Literals.ReadyToExtractAndLoadFileDataParameter, ExcelFile.Name))
        Dim sourceTables = SourceConnection.GetTablesAndViews.ToList
        ' Using the file name as the table name needs exactly one table in the file. Zero tables
        ' or several tables (which would all write to one target) both throw before anything
        ' loads.
        If BulkExcelDirectory.UseExcelFilenameAsTableName And sourceTables.Count <> 1 Then
            Throw New SydadexException(Language.Literals.ExcelFileWithSeveralTableCannotUseUseExcelFilenameAsTableName)
        End If

        For Each sourceTable In sourceTables
            Dim actualTableTarget As String
            If BulkExcelDirectory.UseExcelFilenameAsTableName Then
                ' The name comes from the file name without its extension, so "Sales.xlsx" gives a
                ' target built from "Sales" in TargetSchema.
                actualTableTarget = $"{BulkExcelDirectory.TargetSchema}.{ExcelFile.NameWithoutExtension.Encorcheta}"
            Else
                actualTableTarget = $"{BulkExcelDirectory.TargetSchema}.{sourceTable.NombreTabla.Encorcheta}"
            End If
            ' The source name is formatted for the TransactSql dialect.
            Dim actualTableSource As String = sourceTable.NombreTabla.Encorcheta(SqlDialect.TransactSql)
            ' Each table gets its own BulkOdbcTableAction, run one after another, so a failure
            ' stops the tables that come later in the list.
            Dim bulkAction As New BulkOdbcTableAction(SourceConnection, actualTableSource, actualTableTarget, BulkExcelDirectory.CleanMode, BulkExcelDirectory.CreateIfNotExists, SkipEmptyTables, CommandTimeout)
            jobEngine.Execute(bulkAction)
        Next
    End Sub

    Public Overrides Function ToString() As String
        Return "BULK " & ExcelFile.Name
    End Function
End Class


<SDL("BULK EXCEL SET")>
<Category("Bulk")>
Public Class BulkExcelSetAction
    Inherits EngineAction
    Implements IBackableAction
    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled
    Public Property Directory As IO.DirectoryInfo
    Public Property CleanMode As CleanTableMode = CleanTableMode.Truncate
    Public Property TargetSchema As String = "excel"
    Public Property Driver As String = "{Microsoft Excel Driver (*.xls, *.xlsx, *.xlsm, *.xlsb)}"
    Public Property Tables As IEnumerable(Of ExcelTable)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As Common.SydadexLogger)
        ' No schema is created here. Each child BulkExcelAction creates it in its own Invoke.
        MyBase.SubActions.Execute(engine)
    End Sub

    ''' <summary>
    ''' This is an iterator, so these checks and their exceptions run only when the sequence is
    ''' enumerated, not when CreateActions is called.
    ''' </summary>
    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        If Directory Is Nothing Then Throw New SydadexException(Language.Literals.BaseDirectoryNotSpecified)
        If Not Directory.Exists Then Throw New SydadexException(String.Format(Language.Literals.TheSpecfiedDirectoryDoesNotExistsParameterBetweenParentheses, Directory.FullName))
        If Tables Is Nothing Then Throw New SydadexException(Language.Literals.TablesToLoadNotSpecified)
        Dim lista As New List(Of BulkExcelAction)
        For Each item As ExcelTable In Tables
            If item.Filename Is Nothing Then Throw New SydadexException(Language.Literals.FileNameToLoadNotSpecified)
            ' Filename is taken relative to Directory.
            Dim fullpath As IO.FileInfo = Directory.Combine(item.Filename)
            If Not fullpath.Exists Then Throw New SydadexException(String.Format(Language.Literals.TheFileDoesNotExistsParameterBetweenParentheses, fullpath.FullName))
            ' Each entry becomes its own single-table BulkExcelAction, so two entries for one file
            ' open that file twice. CreateIfNotExists, SkipEmptyTables, CommandTimeout and
            ' BackupEnabled stay at the BulkExcelAction defaults.
            Yield New BulkExcelAction With {.TargetSchema = TargetSchema, .CleanMode = CleanMode, .ExcelFile = fullpath, .Driver = Driver, .Tables = {item}}
        Next

    End Function

End Class

<SDL("EXCEL TABLE")>
Public Class ExcelTable
    Public Sub New()

    End Sub
    Public Sub New(name As String)
        Me.Name = name
    End Sub
    Public Property Filename As String
    Public Property Name As String
    Public Property TargetTableName As String

    ''' <summary>
    ''' Falls back to Name only when TargetTableName is Nothing. An empty string is still returned
    ''' as given.
    ''' </summary>
    Public Function ActualTargetTableName() As String
        If TargetTableName Is Nothing Then
            Return Name
        Else
            Return TargetTableName
        End If
    End Function

End Class
