''' <summary>
''' Get executes the action through the engine, returns its Result, then resets Result to Nothing.
''' </summary>
Public MustInherit Class EngineAction(Of T)
    Inherits EngineAction

    Protected Property Result As T

    Public Function [Get](engine As EngineContext) As T
        engine.Execute(Me)
        Dim r = [Result]
        [Result] = Nothing
        Return r
    End Function


End Class
