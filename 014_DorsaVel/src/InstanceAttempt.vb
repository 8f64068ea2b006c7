Imports ValmeZo

''' <summary>
''' A launch of the program that hands its command line to the instance already running. The
''' attempts wait in a file beside LockFile; whoever reads or writes them holds LockFile, and
''' deleting LockFile tells the running instance to read them.
''' </summary>
Public Class InstanceAttempt

    Public Property Parameters As List(Of String)

    Public Shared ReadOnly Property LockFile As FileInfo = SydadexDirectories.ConfigurationDirectory.Combine(Process.GetCurrentProcess().ProcessName & ".lock")

    Private Shared ReadOnly Property AttemptsFile As FileInfo = SydadexDirectories.ConfigurationDirectory.Combine(Process.GetCurrentProcess().ProcessName & ".attempts")

    Private Shared Attempts As New List(Of InstanceAttempt)

    ''' <summary>Takes LockFile and reads the waiting attempts, one a line, their parameters separated by tabs.</summary>
    Public Shared Function LockFileAndRead() As List(Of InstanceAttempt)
        LockFile.Directory.Create()
        IO.File.WriteAllText(LockFile.FullName, Process.GetCurrentProcess().Id.ToString)
        Attempts = If(AttemptsFile.Exists, IO.File.ReadAllLines(AttemptsFile.FullName), {}) _
            .Select(Function(line) New InstanceAttempt With {.Parameters = line.Split(ControlChars.Tab).Where(Function(p) p <> "").ToList}).ToList
        Return Attempts
    End Function

    ''' <summary>Writes the attempts still waiting and lets LockFile go.</summary>
    Public Shared Sub SaveAndUnlockFile()
        IO.File.WriteAllLines(AttemptsFile.FullName, Attempts.Select(Function(a) String.Join(ControlChars.Tab, a.Parameters.EmptyIfNull)))
        LockFile.Delete()
    End Sub

End Class
