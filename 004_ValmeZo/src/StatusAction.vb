Imports Sydadex.Sql
<SDL("STATUS")>
<Category("Obsoleto")>
Friend Class StatusAction
    Inherits EngineAction
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Writes the whole engine context, serialized, to the logger so a job can report its current
    ''' state.
    ''' </summary>
    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
        logger.WriteLine(jobEngine.SydadexSerialize)
    End Sub
End Class
