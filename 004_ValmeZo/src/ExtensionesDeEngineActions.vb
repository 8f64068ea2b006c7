Imports System.Runtime.CompilerServices

Public Module ExtensionesDeEngineActions
    ''' <summary>
    ''' Runs the action in the engine, which records it and its result.
    ''' </summary>
    <Extension>
    Public Sub Execute(action As EngineAction, engine As EngineContext)
        engine.Execute(action)
    End Sub
End Module
