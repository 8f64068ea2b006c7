Imports System.IO
Imports Sydadex.Sql
Imports ValmeZo
Imports Xunit

Public Class EngineTests

    ''' <summary>
    ''' Sydadex SQL read into the type an action property holds, as the job files are read.
    ''' </summary>
    Private Shared Function Parse(Of T)(sydadexSql As String) As T
        ' CreateFrom builds a value of type T from the text; the cast fails if what comes back is
        ' not a T.
        Return CType(GetType(T).CreateFrom(sydadexSql, Nothing), T)
    End Function

    Private Shared Function Count(engine As EngineContext, text As String) As Integer
        ' Counts the engine's messages whose text is exactly the given one.
        Return engine.AllLogMessages.Where(Function(m) m.Text = text).Count
    End Function

    <Fact(Skip:="Needs a SQL Server (the LocalDB of CommonTest) and Sydadex SQL SELECTs read from text, which 002 cannot parse without its grammar table")>
    Public Sub JobRunsLetForEachAndIfWithTheVariablesOfEachLevel()
        ' The condition reads N, set by the ForEach, and Limit, set by the outer Let, so it needs
        ' variables from both enclosing levels.
        Dim ifBelowLimit As New IfAction With {
            .Condition = Parse(Of IExpression(Of Boolean))("N < Limit"),
            .Actions = {New LetAction With {.Data = Parse(Of ISydadexConsulta)("SELECT N * 10 AS Tenfold"), .Actions = {}}}}
        ' Let sets Limit to 3, and ForEach then runs the If for N = 1, 2 and 3. Only 1 and 2 are
        ' below the limit.
        Dim job As New JobAction With {.Name = "Test", .BackupEnabled = False, .Actions = {
            New LetAction With {
                .Data = Parse(Of ISydadexConsulta)("SELECT 3 AS Limit"),
                .Actions = {New ForEachAction With {
                    .Items = Parse(Of ISydadexConsulta)("SELECT 1 AS N UNION ALL SELECT 2 UNION ALL SELECT 3"),
                    .Actions = {ifBelowLimit}}}}}}
        Dim engine As New EngineContext With {.Connection = CommonTest.LocalDbDatasource("master")}

        engine.Execute(job)

        Assert.Equal(ActionStatus.Correct, job.Status)
        ' Two passes meet the condition (N = 1 and 2) and one does not (N = 3).
        Assert.Equal(2, Count(engine, Language.Literals.ConditionIsMetActionsWillBeExecuted))
        Assert.Equal(1, Count(engine, Language.Literals.ConditionNotMet))
        ' After the loop, N is expected to be gone from the engine.
        Assert.False(engine.ContainsKey("N"))
    End Sub

    <Fact>
    Public Sub JobWithAnUnknownActionFailsBeforeRunningAny()
        ' The IF is a known action; NO SUCH ACTION is not.
        Dim job = ExtensionesDeString.SydadexDeserialize(Of JobAction)(
            "JOB (Name = 'Test', BackupEnabled = False, Actions = (IF (Condition = 1 = 1, Actions = ()), NO SUCH ACTION (Name = 'x')))")
        Dim known = job.Actions.First
        Dim engine As New EngineContext

        ' Execute is expected to throw at once with the unknown-action message rather than running
        ' the actions it does know.
        Dim ex = Assert.Throws(Of SydadexException)(Sub() engine.Execute(job))

        Assert.Equal(Language.Literals.UnknownActionExists, ex.Message)
        Assert.Equal(ActionStatus.Error, job.Status)
        ' The known IF is still Waiting, which shows that no action ran before the check failed.
        Assert.Equal(ActionStatus.Waiting, known.Status)
    End Sub

    <Fact>
    Public Sub JobFileRunsOnItsFolderEngineWithItsMailAccountAndReplacements()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "jobs-" & Guid.NewGuid.ToString("N")))
        Try
            ' The engine settings are saved in the job's folder, and file.EngineContext reads them
            ' back for a job kept there.
            folder.SaveObject(Of IEngineContext)(New EngineContext With {
                .MailAccount = New SmtpAccount With {.Host = "127.0.0.1", .Port = 25, .Username = "jobs", .FromAddress = "jobs@localhost"},
                .Replacements = New List(Of Replacement) From {New Replacement("@@WHO", "World")}})
            Dim file As New FileInfo(Path.Combine(folder.FullName, "mail.job"))
            ' The job's name is @@WHO, which the folder's replacement turns into "World" in the
            ' log.
            IO.File.WriteAllText(file.FullName, "JOB (Name = '@@WHO', Actions = (SEND MAIL (Subject = 'Hello', ToAddresses = ('someone@localhost'))))")
            Dim engine = file.EngineContext

            ' As BellaLin opens a job.
            engine.Execute(New ExecuteJobAction With {.File = file})

            Assert.Equal(1, Count(engine, "Job name: World"))
            ' Under test, the mail is logged as not sent rather than sent.
            Assert.Equal(1, Count(engine, Language.Literals.EmailNotSendedParenthesesBecauseIsTesting))
        Finally
            folder.Delete(True)
        End Try
    End Sub

    <Fact>
    Public Sub JobFileWhoseMailFailsEndsWithTheSmtpError()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "jobs-" & Guid.NewGuid.ToString("N")))
        ' A port of this machine that nothing listens on.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        ' SEND MAIL sends nothing while a test runner's assemblies are loaded (CurrentDomain.IsTesting): the job
        ' runs in a domain of its own, on a copy of the assemblies without xunit's.
        Dim bin = folder.CreateSubdirectory("bin")
        ' Every assembly except xunit's is copied, so the new domain does not count as testing and
        ' tries to send the mail.
        For Each dll In New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory).GetFiles("*.dll").Where(Function(f) Not f.Name.StartsWith("xunit"))
            dll.CopyTo(Path.Combine(bin.FullName, dll.Name))
        Next
        ' With bin as its base, the domain loads the copied assemblies, not the test runner's.
        Dim domain = AppDomain.CreateDomain("mail", Nothing, New AppDomainSetup With {.ApplicationBase = bin.FullName})
        Try
            folder.SaveObject(Of IEngineContext)(New EngineContext With {
                .MailAccount = New SmtpAccount With {.Host = "127.0.0.1", .Port = port, .Username = "jobs", .FromAddress = "jobs@localhost"}})
            Dim file As New FileInfo(Path.Combine(folder.FullName, "mail.job"))
            IO.File.WriteAllText(file.FullName, "JOB (Name = 'Test', Actions = (SEND MAIL (Subject = 'Hello', ToAddresses = ('someone@localhost'))))")
            ' JobRun derives from MarshalByRefObject, so the object lives in the new domain and
            ' its calls are made there through a proxy.
            Dim run = CType(domain.CreateInstanceAndUnwrap(GetType(JobRun).Assembly.FullName, GetType(JobRun).FullName), JobRun)

            ' Only strings come back across the domain boundary, not the exception objects.
            Dim errors = run.Errors(file.FullName)

            ' The outer message wraps the inner SMTP error's message in parentheses.
            Assert.Equal($"Error while sending email ({errors(1)}).", errors(0))
        Finally
            ' The domain is unloaded before the folder is deleted, because the copied assemblies
            ' in bin are still loaded by it.
            AppDomain.Unload(domain)
            folder.Delete(True)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a job file as BellaLin opens one, in the domain it is made in.
    ''' </summary>
    Public Class JobRun
        Inherits MarshalByRefObject

        ''' <summary>The message of the job's error and that of its cause.</summary>
        Public Function Errors(path As String) As String()
            Dim file As New FileInfo(path)
            Try
                file.EngineContext.Execute(New ExecuteJobAction With {.File = file})
                ' On success both messages are Nothing, which the caller's assertion then rejects.
                Return {Nothing, Nothing}
            Catch ex As Exception
                ' The ?. yields Nothing when the exception has no inner cause.
                Return {ex.Message, ex.InnerException?.Message}
            End Try
        End Function
    End Class
End Class
