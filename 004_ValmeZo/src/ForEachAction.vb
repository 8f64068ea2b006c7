' Runs the Items query once, then runs Actions once per returned row. Each row is pushed through
' engine.StackRowAndExecute while its actions run.
Imports Sydadex.Sql

<SDL("FOR EACH"), Category("Programación")>
Public Class ForEachAction
    Inherits EngineAction

    Sub New()
    End Sub

    Public Property Items As ISydadexConsulta

    <Content()> Public Property Actions As IEnumerable(Of EngineAction)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        ' Both properties are checked before the query runs, so a missing Actions list fails
        ' without touching the data source.
        If Me.Items Is Nothing Then
            Throw New NullReferenceException(Language.Literals.NullForEachItemsExceptionMessage)
        End If

        If Me.Actions Is Nothing Then
            Throw New NullReferenceException(Language.Literals.NullForEachActionsExceptionMessage)
        End If

        logger.WriteLine(Language.Literals.ExecutingTheQuery)

        Dim values = Me.Items.Execute(engine)

        logger.WriteLine(String.Format(Language.Literals.RowsHaveBeenObtainedParameter, values.Rows.Count))

        'Ejecuto las asignaciones de valores:
        Dim index As Integer = 0
        ' With zero rows the loop body never runs and no action executes. The logged index starts
        ' at 1.
        For Each row As DataRow In values.Rows
            index += 1

            logger.WriteLine(String.Format(Language.Literals.ExecutingRowParameter, index))

            engine.StackRowAndExecute(row, Sub() Me.Actions.Execute(engine))
        Next
    End Sub

End Class
