' Runs a wrapped engine action on a background thread against a clone of the engine context, so
' the caller returns without waiting for it. The caller's synchronization context is cleared while
' the work is launched and restored afterwards. Failures inside the background run are traced
' rather than rethrown.
Imports System.Threading
Imports Sydadex.Sql

<SDL("ASYNC EXECUTION"), Category("Ejecución")>
Public Class AsyncExecution : Inherits EngineAction

    Public Property Action As EngineAction

    Sub New()

    End Sub

    Sub New(ByVal action As EngineAction)
        Me.Action = action
    End Sub

    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)
        Dim previous = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(Nothing)
        ' The background delegate uses this clone, not the caller's context, so it works on its
        ' own engine state.
        Dim jobengineClone = jobEngine.Clone
        Dim threadAct As Action = Sub()
                                      Try
                                          ' Any exception from the background action is traced
                                          ' and never reaches the caller.
                                          jobengineClone.Execute(Me.Action)
                                      Catch ex As Exception
                                          System.Diagnostics.Trace.TraceError(ex.ToString())
                                      End Try
                                  End Sub
        jobEngine.SydadexSerialize
        Helper.RunInBackground(threadAct)
        ' The previous context, which may be Nothing, is put back once the background work has
        ' been started.
        SynchronizationContext.SetSynchronizationContext(previous)
    End Sub

End Class
