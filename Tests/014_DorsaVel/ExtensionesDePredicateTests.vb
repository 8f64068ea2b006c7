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

    ''' <summary>
    ''' The panels of one sheet that a filter of its panel menu applies to: a new filter applies to its own panel and
    ''' the ones after it; a filter on chosen panels to its own panel and the chosen ones.
    ''' </summary>
    <Fact>
    Public Sub AFilterOnTheNextPanels_AppliesToItsPanelAndTheOnesAfter()
        Dim panels = PanelsOfOneSheet("P0", "P1", "P2")
        Dim pred As New Predicate With {.PanelFilterMode = PanelFilterMode.NextPanels}

        Assert.Equal({False, True, True}, panels.Select(Function(p) p.IsAffectedByPanelPredicate(panels(1), pred)))
    End Sub

    <Fact>
    Public Sub SelectedPanels_OfAFilterOnChosenPanels_AreItsPanelAndTheChosenOnes()
        Dim panels = PanelsOfOneSheet("P0", "P1", "P2")
        Dim pred As New Predicate With {.PanelFilterMode = PanelFilterMode.SpecificPanels, .PanelsFiltered = {"P2"}}

        Dim selectedPanels = GetType(DorsaVel.ExtensionesDePredicate).GetMethod("SelectedPanels", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim selected = CType(selectedPanels.Invoke(Nothing, {pred, panels(0)}), IEnumerable(Of ICommonPanel))

        Assert.Equal({"P0", "P2"}, selected.Select(Function(p) p.Guid))
    End Sub

    Private Shared Function PanelsOfOneSheet(ParamArray guids As String()) As ICommonPanel()
        Dim sheet As New Sheet
        Dim panels = guids.Select(Function(g) New Panel With {.Guid = g, .Sheet = sheet}).ToArray()
        sheet.Panels = panels
        Return panels
    End Function

    Private Class Sheet
        Implements ICommonSheet
        Public Property Guid As String Implements ICommonSheet.Guid
        Public Property Name As String Implements ICommonSheet.Name
        Public Property Report As ICommonReport Implements ICommonSheet.Report
        Public Property Panels As IEnumerable(Of ICommonPanel) Implements ICommonSheet.Panels
    End Class

    Private Class Panel
        Implements ICommonPanel
        Public Property Guid As String Implements ICommonPanel.Guid
        Public Property Name As String Implements ICommonPanel.Name
        Public Property Sheet As ICommonSheet Implements ICommonPanel.Sheet
    End Class

End Class
