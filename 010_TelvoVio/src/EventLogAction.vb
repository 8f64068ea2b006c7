' Records Source, Message and Type through EventsRegistry, with Type defaulting to Information.
Imports ValmeZo
Imports Sydadex.Sql

<SDL("EVENT LOG"), Category("Sistema")>
Public Class EventLogAction
    Inherits EngineAction

    Public Property Source As String
    Public Property Message As String
    Public Property Type As EventLogEntryType = EventLogEntryType.Information

    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
        Try
            If Source.IsNullOrEmpty Then Throw New SydadexException(Language.Literals.SourceMustBeSpecified)
            EventsRegistry.ApuntarEnLog(Source, Message, Type)
            logger.WriteLine(Language.Literals.EventCorrectlyRegistered)

        Catch ex As Exception
            logger.WriteLine(ex.Message)

        End Try
    End Sub
End Class
