''' <summary>
''' Keyed in-memory cache in which each CacheItem records its value and the time it was created. Add
''' replaces an existing entry, which resets its timestamp. The validity overloads treat an entry as
''' present only while its age is below the given TimeSpan. The three-argument Item calls the
''' factory on a miss or an expired entry and stores the result. A miss returns Nothing, the default
''' of T. Entries are only replaced, never removed otherwise.
''' </summary>
Public Class Cache(Of T)

    Private Dic As New Dictionary(Of String, CacheItem(Of T))

    Public Sub Add(key As String, item As T)
        If Dic.ContainsKey(key) Then Dic.Remove(key)
        Dic.Add(key, New CacheItem(Of T)(item))
    End Sub

    Public Function Item(key As String) As T
        If Dic.ContainsKey(key) Then
            Return Dic(key).Value
        Else
            Return Nothing
        End If
    End Function

    Public Function Item(key As String, validity As TimeSpan) As T
        If ContainsKey(key, validity) Then
            Return Item(key)
        Else
            Return Nothing
        End If
    End Function

    Public Function Item(key As String, validity As TimeSpan, createfunction As Func(Of String, T)) As T
        If ContainsKey(key, validity) Then
            Return Item(key)
        Else
            Dim newItem = createfunction(key)
            Add(key, newItem)
            Return newItem
        End If
    End Function

    Public Function ContainsKey(key As String) As Boolean
        Return Dic.ContainsKey(key)
    End Function

    Public Function ContainsKey(key As String, validity As TimeSpan) As Boolean
        If Not Dic.ContainsKey(key) Then
            Return False
        Else
            Return DateTime.Now.Subtract(Dic(key).Time) < validity
        End If
    End Function

End Class

Public Class CacheItem(Of T)
    Public Sub New(item As T)
        MyBase.New
        _Value = item
        _Time = DateTime.Now
    End Sub
    Public Property Value As T
    Public Property Time As DateTime
End Class
