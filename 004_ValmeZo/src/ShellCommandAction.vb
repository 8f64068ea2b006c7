' Runs an executable with space-joined arguments and copies its standard output line by line into
' the logger. It then compares the exit code with ExpectedExitCode. A mismatch is only logged as
' errors, never thrown, so the action still completes. ToString appends Description when one is
' set.
Imports System.IO
Imports Sydadex.Sql
<SDL("SHELL COMMAND")>
<Category("Sistema")>
Public Class ShellCommandAction
    Inherits EngineAction

    Public Property Description As String
    Public Property Executable As FileInfo
    Public Property Arguments As IEnumerable(Of String)
    Public Property ExpectedExitCode As Integer = 0

    Public Function ExecutionArgument() As String
        ' No quoting is added: {"a b", "c"} becomes "a b c", the same text three separate
        ' arguments would give.
        Return If(Arguments Is Nothing, Nothing, String.Join(" ", Arguments))
    End Function

    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)
        ' The check happens before any process object is created; the exception message is the
        ' full path.
        If Not Executable.ExistsNow Then Throw New IO.FileNotFoundException(Executable.FullName)

        Using process = New Process
            ' Redirecting standard output requires UseShellExecute to be False.
            process.StartInfo.UseShellExecute = False
            process.StartInfo.RedirectStandardOutput = True
            ' Only stdout is piped, so the synchronous read loop below cannot block on a full
            ' stderr pipe.
            process.StartInfo.RedirectStandardError = False
            process.StartInfo.CreateNoWindow = True
            process.StartInfo.FileName = Executable.FullName
            process.StartInfo.Arguments = ExecutionArgument()

            logger.WriteLine($"""{Executable.FullName}"" {ExecutionArgument()}", MessageStyleEnum.Important)
            process.Start()
            ' ReadLine returns Nothing once the child closes its stdout, so the loop ends at
            ' process end of output. WaitForExit then makes ExitCode available.
            Dim line = process.StandardOutput.ReadLine()
            Do While line IsNot Nothing
                logger.WriteLine(line)
                line = process.StandardOutput.ReadLine()
            Loop
            process.WaitForExit()
            logger.WriteLine($"Process exit code: {process.ExitCode}")
            ' With ExpectedExitCode 0 and an exit code of 1, two error lines are written and
            ' Invoke returns normally.
            If ExpectedExitCode = process.ExitCode Then
                logger.WriteLine(Language.Literals.ExecutionComplete, MessageStyleEnum.Important)
            Else
                logger.WriteLine($"Process ExpectedExitCode: {ExpectedExitCode}", MessageStyleEnum.Error)
                logger.WriteLine(Language.Literals.ExecutionCompleteWithUnexpectedExitCode, MessageStyleEnum.Error)
            End If
        End Using

    End Sub

    Public Overrides Function ToString() As String
        ' With no Description this returns the base text, otherwise "<base>: <Description>".
        If Description Is Nothing Then
            Return MyBase.ToString
        Else
            Return $"{MyBase.ToString}: {Description}"
        End If
    End Function
End Class
