Imports System.Collections.Concurrent
Imports System.IO

''' <summary>
''' Caches one value per file. The value is read again once the file has been written after it
''' was cached.
''' </summary>
Public Class FileContentDictionary(Of T)

    Private ReadOnly Dictionary As New ConcurrentDictionary(Of String, Tuple(Of Date, T))

    Public Function GetOrAdd(ByVal fi As FileInfo, ByVal action As Func(Of T)) As T
        fi.Refresh()
        Dim written = If(fi.Exists, fi.LastWriteTimeUtc, Date.MinValue)
        Dim tup = Me.Dictionary.GetOrAdd(fi.FullName, Function() New Tuple(Of Date, T)(written, action()))
        If tup.Item1 = written Then Return tup.Item2
        tup = New Tuple(Of Date, T)(written, action())
        Me.Dictionary(fi.FullName) = tup
        Return tup.Item2
    End Function

End Class
