' Runs the Data query, requires exactly one row, and makes that row available through
' engine.StackRowAndExecute while Actions run.
Imports Sydadex.Sql

<SDL("LET"), Category("Programación")>
Public Class LetAction
    Inherits EngineAction

    Public Sub New()
    End Sub

    Public Property Data As ISydadexConsulta

    <Content()> Public Property Actions As IEnumerable(Of EngineAction)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        ' Both properties are checked before the query runs.
        If Me.Data Is Nothing Then
            Throw New NullReferenceException(Language.Literals.NullDataVariablesExceptionMessage)
        End If

        If Me.Actions Is Nothing Then
            Throw New NullReferenceException(Language.Literals.NullActionsToExecuteExceptionMessage)
        End If

        logger.WriteLine(Language.Literals.ExecutingTheQuery)

        Dim values = Me.Data.Execute(engine)

        logger.WriteLine(String.Format(Language.Literals.RowsHaveBeenObtainedParameter, values.Rows.Count))

        ' Zero rows and more than one row get separate errors. For 3 rows, the second message is
        ' formatted with the count 3.
        If values.Rows.Count = 0 Then
            Throw New SydadexException(Language.Literals.QueryResultEmptyMustBeSingleRowExceptionMessage)
        End If

        If values.Rows.Count > 1 Then
            Throw New SydadexException(String.Format(Language.Literals.QueryResultMoreThanOneRowMustBeSingleRowExceptionMessage, values.Rows.Count))
        End If

        Dim valorRegistro As DataRow
        valorRegistro = values.Rows(0)

        ' The row stays stacked only for the duration of this call to Actions.Execute.
        engine.StackRowAndExecute(valorRegistro, Sub() Me.Actions.Execute(engine))
    End Sub
End Class
