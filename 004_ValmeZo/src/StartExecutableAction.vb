' Runs an executable with the given parameters and returns its whole standard output as the string
' Result. Single quotes in the path and arguments are turned into double quotes first. The
' resulting command line is written to the logger and to Trace before the process starts. The exit
' code is ignored.
Imports System.IO
Imports Sydadex.Sql

Public Class StartExecutableAction
    Inherits EngineAction(Of String)

    ReadOnly Executable As FileInfo
    ReadOnly Params As IEnumerable(Of String)

    Public Sub New(ByVal executable As FileInfo, ByVal params As IEnumerable(Of String))
        Me.Executable = executable
        Me.Params = params
    End Sub

    Protected Overrides Sub Invoke(ByVal engine As EngineContext, ByVal logger As SydadexLogger)
        Dim argumentComillas = String.Join(" ", Params)
        Dim exeComillas = Executable.FullName

        ' Single quotes become double quotes in both the logged path and the arguments, so "'a b' c" is
        ' passed as "\"a b\" c".
        argumentComillas = argumentComillas.Replace("'", """")
        ' exeComillas is used only for the logged line; the process is started with
        ' Executable.FullName unchanged.
        exeComillas = exeComillas.Replace("'", """")

        ' The existence check runs before anything is logged or started; a missing file throws
        ' with its full path.
        If Executable.ExistsNow = False Then Throw New IO.FileNotFoundException(Executable.FullName)
        Dim commandLine = String.Format("{0} {1}", exeComillas.EntrecomillaDoble, argumentComillas)
        logger.WriteLine(commandLine)

        Trace.WriteLine(commandLine)
        Using proceso = New Process()
            proceso.StartInfo.UseShellExecute = False
            proceso.StartInfo.RedirectStandardOutput = True
            proceso.StartInfo.CreateNoWindow = True
            ' Only stdout is piped, so reading it to the end cannot block on stderr.
            proceso.StartInfo.RedirectStandardError = False
            proceso.StartInfo.FileName = Executable.FullName
            proceso.StartInfo.Arguments = argumentComillas

            proceso.Start()
            ' AppendLine ends every line with Environment.NewLine. Output "a" and "b" becomes
            ' "a\r\nb\r\n" on Windows, and no output gives "".
            Dim s = New Text.StringBuilder
            Dim line = proceso.StandardOutput.ReadLine
            Do While line IsNot Nothing
                s.AppendLine(line)
                line = proceso.StandardOutput.ReadLine
            Loop
            Dim stdout = s.ToString
            proceso.WaitForExit()

            ' Result is set whatever the exit code.
            Me.Result = stdout
        End Using
    End Sub
End Class
