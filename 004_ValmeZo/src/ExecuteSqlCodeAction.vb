' Runs each entry of Code in order. Every entry must be a ScriptNode. The engine's values are
' applied to each entry, and the result is executed through a new ExecuteInstructionAction.
Imports Sydadex.Sql

<SDL("EXECUTE SQL"), Category("Ejecución")>
Public Class ExecuteSqlCodeAction
    Inherits EngineAction

    Public Sub New()
    End Sub

    Public Property Code As IEnumerable(Of IInstruccion)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        If Me.Code Is Nothing Then
            Throw New ArgumentNullException(Language.Literals.NullSydadexSqlCodeToExecuteExceptionMessage)
        End If

        ' The loop variable is typed ScriptNode, so an entry of any other type fails with a cast
        ' error at that point.
        For Each codeLine As ScriptNode In Me.Code
            Dim sent As IInstruccion = engine.ApplyValues(codeLine)

            ' Nothing catches exceptions here, so the first failing entry stops the remaining
            ' ones.
            Call New ExecuteInstructionAction(sent).Execute(engine)
        Next
    End Sub
End Class
