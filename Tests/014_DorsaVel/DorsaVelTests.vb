Imports System.Threading
Imports DorsaVel.Reports
Imports ValmeZo
Imports Xunit

''' <summary>These tests make WPF elements: they run where WPF loads (Windows), not under Mono.</summary>
<Trait("Needs", "WPF")>
Public Class DorsaVelTests

    ''' <summary>WPF elements are made and used on a single-threaded apartment thread.</summary>
    Private Shared Sub EnSta(accion As Action)
        ' The lambda captures this variable to carry an exception from the STA thread back to the
        ' test's thread.
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(Sub()
                                   Try
                                       accion()
                                   Catch ex As Exception
                                       fallo = ex
                                   End Try
                               End Sub)
        ' The apartment state has to be set before Start.
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        ' Join waits for the thread to finish, so the assertions inside have run before the test
        ' returns.
        hilo.Join()
        ' The failure is rethrown here, with the original exception as inner, so xUnit reports it
        ' on the test's thread.
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
    End Sub

    <Fact>
    Public Sub NodeQuery_RebuildsItsColumnNodesWhenTheQueryColumnsChange()
        EnSta(Sub()
                  Dim q As New Query
                  Dim node As New NodeQuery(q)
                  q.Columns.AddColumna(q.NewColumn())
                  q.Columns.AddColumna(q.NewColumn())
                  Assert.Equal(2, node.SubNodos(Of NodeColumn).Count)
                  q.Columns.RemoveAt(0)
                  ' After column 0 is removed, the node holds one column node, and that node is
                  ' for the remaining column.
                  Assert.Same(q.Columns.Single, node.SubNodos(Of NodeColumn).Single.Column)
              End Sub)
    End Sub

End Class
