Imports System.Windows.Threading

Namespace Global.ValmeZo
    Public Module EsperaWpf
        ''' <summary>
        ''' Waits on the UI thread until the condition holds, letting the window handle its input
        ''' (a key that ends the wait) meanwhile.
        ''' </summary>
        Public Sub WaitUntilTrue(condition As Func(Of Boolean))
            Do Until condition()
                Dispatcher.CurrentDispatcher.Invoke(DispatcherPriority.Background, New Action(Sub()
                                                                                              End Sub))
                Threading.Thread.Sleep(20)
            Loop
        End Sub
    End Module
End Namespace
