Imports ValmeZo.Tests
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql
Imports ValmeZo.Language

''' <summary>
''' Base class for tests; its constructor points the machine configuration at the "AppData Sydadex"
''' folder inside the test resources before any test body runs.
''' </summary>
Public MustInherit Class CommonTest
    Inherits Global.Sydadex.Sql.SydadexSqlTest
    Protected Const AnyoActual = 2020

    Public Sub New()
        Dim configDir = TestResourcesDirectory.CombineDirectory("AppData Sydadex")
        ' The configuration is saved only when the current directory differs, so creating many
        ' test instances does not rewrite it each time.
        If Not SydadexDirectories.ConfigurationDirectory.EsIgualA(configDir) Then
            Config.Machine.UseMachineConfiguration = True
            Config.Machine.ConfigurationDirectory = configDir
            Config.Machine.Save()
        End If
    End Sub

#Region "Properties"

    Public ReadOnly Property SydadexRepositoryResources As IO.DirectoryInfo
        Get
            ' Resolves to SydadexRepository\TestResources beside the git directory, not inside it.
            Return GitDirectory.Parent.CombineDirectory("SydadexRepository\TestResources")
        End Get
    End Property
    Public ReadOnly Property TestResourcesDirectory As IO.DirectoryInfo
        Get
            Return GitDirectory.CombineDirectory("tests\Resources")
        End Get
    End Property
    Public Shared ReadOnly Property _CommonResources As IO.DirectoryInfo
        Get
            ' Shared, so it works without a test instance; it resolves the git placeholder path
            ' and takes its tests\Resources folder.
            Return "{git:SydadexETL}".ToDirectoryInfo.CombineDirectory("tests\Resources")
        End Get
    End Property

    Public ReadOnly Property LaBiblioFile As IO.FileInfo
        Get
            Return TestResourcesDirectory.Combine("LA BIBLIO.metadata")
        End Get
    End Property

    Friend Shared Function LocalDbDatasource() As DatasourceSqlServer
        ' The cast holds because the overload below always builds a DatasourceSqlServer; the
        ' database name is left as Nothing.
        Return DirectCast(LocalDbDatasource(Nothing), DatasourceSqlServer)
    End Function
    Public Shared Function LocalDbDatasource(dbName As String) As IDataSource
        Return New DatasourceSqlServer() With {.Server = "(localdb)\v11.0", .DatabaseName = dbName}
    End Function
    Friend Shared Function BiblioDataSource() As IDataSource
        Return LocalDbDatasource("BI_BIBLIO")
    End Function
    Friend Function EngineConBiblioLocal() As EngineContext
        Return New EngineContext() With {.Connection = BiblioDataSource()}
    End Function
    Friend ReadOnly Property LaBiblio As ICommonCatalog
        Get
            ' The file is deserialized again on every access, so callers that need one catalog
            ' across several steps should keep the returned value.
            Return LaBiblioFile.SydadexDeserialize(Of ICommonCatalog)
        End Get
    End Property
    Public Function ReadFiles(pattern As String) As ParallelQuery(Of String)
        ' The default predicate only drops null entries, so every file matching the pattern is
        ' read.
        Return ReadFiles(pattern, Function([file]) [file] IsNot Nothing)
    End Function
    Public Function ReadFiles(pattern As String, predicate As Func(Of IO.FileInfo, Boolean)) As ParallelQuery(Of String)
        Dim src = GitDirectory.CombineDirectory("src")
        ' Throws when the src folder is missing, and below when nothing matches, so a test cannot
        ' pass over an empty set of files.
        If src.Exists = False Then Throw New SydadexException
        Dim allFiles = src.GetFilesAllDirectories(pattern)
        If predicate IsNot Nothing Then allFiles = allFiles.Where(predicate)
        Dim count = allFiles.Count
        If count = 0 Then Throw New SydadexException
        ' Texts are read lazily by up to 15 parallel workers and, with no ordering requested,
        ' arrive in no fixed order.
        Return allFiles.Select(Function(file) file.ReadAllText).AsParallel.WithDegreeOfParallelism(15)
    End Function
#End Region

    Protected Shared Function CreateTempFolder() As IO.DirectoryInfo
        Return TempDirectory.CombineExistingDirectory("temp-" & Maths.CreateGuid(12))
    End Function

    Protected Shared Sub DeleteLicence()
        LicenceConfiguration.DeleteLicence()
    End Sub

End Class

Module ExtensionesForTest
    <Extension> Public Function RemoveUserName(text As String) As String
        ' Replaces the current Windows user name with a fixed marker so text with profile paths
        ' compares equal across machines.
        Return text.Replace(CurrentDomain.WindowsUserName, "[USERNAME]")
    End Function
    <Extension> Public Function RemoveUnitDrives(text As String) As String
        Dim original = text.ToString
        Dim gitDir = "{git:SydadexETL}".ToDirectoryInfo
        'Replace git directory first in case the directory had a shorter name (unitary test folder under %temp%)
        text = text.Replace(gitDir.FullName, "{git:SydadexETL}")
        ' Runs after the git path replacement because that path itself starts with a drive root;
        ' only C and D roots are normalized.
        For Each u In {"C:\", "D:\"}
            text = text.Replace(u, "XX:\")
        Next
        text = text.Replace("Github", "GitHub")
        ' Throws when nothing changed, so callers must only pass text containing the git path, a C
        ' or D root, or "Github".
        If text = original Then Throw New SydadexException(Literals.UnneededCallExceptionMessage)
        Return text
    End Function

End Module
