' Runs a stored procedure by name: Invoke builds an EXECUTE statement from Name, logs it, and
' passes the text to the engine to run.
Imports Sydadex.Sql
Imports ValmeZo.Language

<SDL("EXECUTE PROCEDURE")>
<Category("Ejecución")>
Public Class ExecuteProcedureAction
    Inherits EngineAction

    Public Property Name As String

    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)
        Dim s As String = "EXECUTE " & Me.Name
        logger.WriteLine(s)
        jobEngine.Execute(s)
    End Sub

    Public Overrides Function ToString() As String
        Return String.Format(Literals.ExecuteProcedureParameterBetweenQuotes, Me.Name)
    End Function
End Class
