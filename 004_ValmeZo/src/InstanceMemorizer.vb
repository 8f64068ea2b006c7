Imports System.Runtime.CompilerServices

''' <summary>
''' Values worked out once per instance and name, kept while the instance lives.
''' </summary>
Public NotInheritable Class InstanceMemorizer(Of T)

    Private Shared ReadOnly Values As New ConditionalWeakTable(Of Object, Concurrent.ConcurrentDictionary(Of String, Object))

    Private Sub New()
    End Sub

    Public Shared Function GetOnce(instance As T, action As Func(Of Object), name As String) As Object
        Dim byName = Values.GetValue(instance, Function(i) New Concurrent.ConcurrentDictionary(Of String, Object))
        Return byName.GetOrAdd(name, Function(n) action())
    End Function

    ''' <summary>
    ''' As GetOnce, but a failing action gives Nothing, which is kept too.
    ''' </summary>
    Public Shared Function TryGetOnce(instance As T, action As Func(Of Object), name As String) As Object
        Return GetOnce(instance, Function()
                                     Try
                                         Return action()
                                     Catch ex As Exception
                                         Return Nothing
                                     End Try
                                 End Function, name)
    End Function
End Class
