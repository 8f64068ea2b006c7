' A thread-safe cache keyed by Uri that stamps each value with the time it was added and drops it
' after an hour. It rebuilds the value on the next request.
Option Explicit On
Option Strict On
Imports System.Collections.Concurrent
Imports Sydadex.Sql
Public Class UriContentDictionary

        ''' <summary>
        ''' Lifetime of an entry in seconds: 3600, which is one hour.
        ''' </summary>
        Const ExpirationTime As Integer = 3600

        Private ReadOnly Dictionary As New ConcurrentDictionary(Of Uri, Tuple(Of Date, Object))

        Public Function GetOrAdd(Of T)(ByVal key As Uri, ByVal action As Func(Of T)) As T
            Dim tup As Tuple(Of Date, Object) = Me.Dictionary.GetOrAdd(key, Function() New Tuple(Of Date, Object)(Now, action()))
            ' A fresh entry is cast to T and returned. An expired one is removed, and the
            ' recursive call stores a newly computed value stamped Now.
            If tup.Item1.SecondsElapsed(2) < ExpirationTime Then
                Return CType(tup.Item2, T)
            Else
                Me.Remove(key)
                Return Me.GetOrAdd(Of T)(key, action)
            End If
        End Function

        Public Sub Remove(key As Uri)
            Dim r As Tuple(Of Date, Object) = Nothing
            Me.Dictionary.TryRemove(key, r)
        End Sub
    End Class
