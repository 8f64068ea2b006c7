' Runs its Sentences by passing them as a whole to ExecuteInstructionAction.Execute with the
' current engine.
Imports Sydadex.Sql

<SDL("EXECUTE SENTENCES"), Category("Ejecución")>
Public Class ExecuteSentencesAction
    Inherits EngineAction

    Public Property Sentences As IEnumerable(Of IInstruccion)

    Public Sub New()
    End Sub

    Public Sub New(sentences As IEnumerable(Of IInstruccion))
        Me.Sentences = sentences
    End Sub

    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
        ExecuteInstructionAction.Execute(Me.Sentences, jobEngine)
    End Sub
End Class
