' Evaluates Condition against the engine and runs Actions only when it is True. Both properties
' are required.
Imports Sydadex.Sql

<SDL("IF"), Category("Programación")>
Public Class IfAction
    Inherits EngineAction

    Public Sub New()
    End Sub

    <Content()>
    Public Property Actions As IEnumerable(Of EngineAction)

    Public Property Condition As IExpression(Of Boolean)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        If Condition Is Nothing Then
            Throw New SydadexException(Language.Literals.NullConditionExceptionMessage)
        End If

        ' Actions is checked even if the condition would be False, so a missing list always
        ' throws.
        If Actions Is Nothing Then
            Throw New SydadexException(Language.Literals.NullActionsToExecuteExceptionMessage)
        End If

        ' Evaluation happens after both checks, so a missing property fails before the condition
        ' is evaluated.
        If Condition.Evaluate(engine) Then
            logger.WriteLine(Language.Literals.ConditionIsMetActionsWillBeExecuted)
            Actions.Execute(engine)
        Else
            logger.WriteLine(Language.Literals.ConditionNotMet)
        End If
    End Sub
End Class
