Imports System.Reflection
Imports Sydadex.Sql
Imports ValmeZo
Imports Xunit

''' <summary>The value menu of a filter (ExtensionesDePredicate) on plain values: no WPF element is made, so it runs under Mono.</summary>
Public Class ExtensionesDePredicateTests

    ''' <summary>
    ''' A value that a list filter holds, clicked again in the filter's value menu, is taken out, also when
    ''' the menu's value is an equal text but not the same object (e.g. a filter read back from a file).
    ''' </summary>
    <Fact>
    Public Sub AddExpression_AValueTheListFilterHolds_IsTakenOut()
        Dim pred As New Predicate With {.Operator = OperatorType.In}
        pred.Expresiones.AsignarExpresiones({"Norte", "Sur"})
        Dim valueOfTheMenu As New String("Norte".ToCharArray())

        ' AddExpression is what a click on a value of the menu runs (its command is a WPF type).
        Dim addExpression = GetType(DorsaVel.ExtensionesDePredicate).GetMethod("AddExpression", BindingFlags.NonPublic Or BindingFlags.Static)
        addExpression.Invoke(Nothing, {pred, valueOfTheMenu})

        Assert.Equal({"Sur"}, pred.Expresiones.Valores)
    End Sub

End Class
