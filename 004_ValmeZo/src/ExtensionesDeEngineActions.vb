Imports System.Runtime.CompilerServices

Public Module ExtensionesDeEngineActions
    ''' <summary>
    ''' Runs the action in the engine, which records it and its result.
    ''' </summary>
    <Extension>
    Public Sub Execute(action As EngineAction, engine As EngineContext)
        engine.Execute(action)
    End Sub

    ''' <summary>
    ''' Runs the actions in order; the first that fails stops the rest.
    ''' </summary>
    <Extension>
    Public Sub Execute(actions As IEnumerable(Of EngineAction), engine As EngineContext)
        For Each action In actions
            engine.Execute(action)
        Next
    End Sub

    ''' <summary>
    ''' Runs the action and leaves its failure in the action (Status, ExceptionThrown) instead of
    ''' passing it on.
    ''' </summary>
    <Extension>
    Public Sub TryExecute(action As EngineAction, engine As EngineContext)
        Try
            engine.Execute(action)
        Catch ex As Exception
        End Try
    End Sub
End Module
