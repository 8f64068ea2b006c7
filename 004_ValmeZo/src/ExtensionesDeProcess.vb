' Compares a process with the current one, either by process id or by the path of its main
' executable module.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeProcess
    Private Function Filename(process As Process) As String
        ' Reading MainModule can throw for processes the caller cannot inspect, and any such
        ' failure yields Nothing instead of an exception.
        Try
            Return process?.MainModule?.FileName
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    <Extension>
    Public Function IsCurrent(process As Process) As Boolean
        Return process.Id = Process.GetCurrentProcess().Id
    End Function
    <Extension>
    Public Function IsSameFileAsCurrent(process As Process) As Boolean
        Return Filename(process).EsEquivalente(Filename(Process.GetCurrentProcess()))
    End Function
End Module
