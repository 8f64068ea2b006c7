' Counts, per runtime type, how many objects have been registered. Each construction of
' ContadorInstancias with an object adds one to that type's TypeInfo, which is created the first
' time that type appears, under a lock on the shared dictionary. TypesInfos copies the current
' entries into a sortable list.
Namespace General
    ''' <summary>
    ''' Sólo informativo
    ''' </summary>
    Public Class ContadorInstancias
        Public Class TypeInfo

            Public Property Nombre As String
            Public Property Creados As Integer
            Public Sub New(t As Type)
                MyClass.Nombre = t.ToString
                MyClass.Creados = 0
            End Sub

            Public Sub NuevaInstanciaCreada()
                Me.Creados += 1
            End Sub

        End Class

        Private Shared Counter As New Dictionary(Of Type, TypeInfo)

        Public Shared Function TypesInfos() As SortableBindingList(Of TypeInfo)
            Dim lista As New SortableBindingList(Of TypeInfo)
            ' The list holds the same TypeInfo objects, so later registrations change counts
            ' already listed.
            For Each inf In ContadorInstancias.Counter.Values
                lista.Add(inf)
            Next
            Return lista

        End Function

        Public Sub New(o As Object)
            Dim t As Type = o.GetType
            SyncLock ContadorInstancias.Counter
                If Not ContadorInstancias.Counter.ContainsKey(t) Then
                    ContadorInstancias.Counter.Add(t, New TypeInfo(t))
                End If
                ContadorInstancias.Counter(t).NuevaInstanciaCreada()
            End SyncLock
        End Sub


    End Class
End Namespace
