' Removes up to a given number of items from a queue as a lazy sequence.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeQueue
    <Extension>
    Public Iterator Function DequeueChunk(Of T)(q As Queue(Of T), number As Integer) As IEnumerable(Of T)

        For Each i In Sydadex.Sql.ExtensionesDeDouble.Range(number, number)
            ' Items leave the queue only as the caller enumerates. The queue must be non-empty
            ' when enumeration starts, because Dequeue runs before the emptiness check.
            Yield q.Dequeue()
            If q.IsEmpty Then
                Exit For
            End If
        Next
    End Function

End Module
