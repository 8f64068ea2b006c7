' Holds a formula text sink and the operators for calculated columns. Each operator's Pattern is a
' format string whose {0} and {1} take the operands a and b. For Margen with a = Sales and b =
' Cost, it yields 1-divide(Cost, Sales). Some operators share a pattern and differ only in their
' Description.
Imports ValmeZo
Imports Sydadex.Sql
Imports System.CodeDom

Namespace Reports
Public Interface IPanelFormula
    Sub AgregarTexto(texto As String)
End Interface

Public Enum OperadoresColumnaCalculada
    <Pattern("{0}+{1}")> <Description("a+b")> Suma
    <Pattern("{0}-{1}")> <Description("a-b")> Resta

    <Pattern("divide({0}-{1}, {1})")>
    <Description(GetType(Common.Language.Literals), "AMinusBDividedBPercentageBetweenParentheses")>
    RestaPorcenjae

    <Pattern("{0}*{1}")> <Description("a*b")> Multiplicacion

    <Pattern("divide({0}, {1})")>
    <Description(GetType(Common.Language.Literals), "ADivideBRatioBetweenParentheses")>
    DivisionRatio

    <Pattern("divide({0}, {1})")>
    <Description(GetType(Common.Language.Literals), "ADivideBPercentageBetweenParentheses")>
    DivisionPorcentaje

    <Pattern("divide({0}-{1}, {1})")>
    <Description(GetType(Common.Language.Literals), "PercentageVariationOfAVsB")>
    Variacion

    <Pattern("1-divide({1}, {0})")>
    <Description(GetType(Common.Language.Literals), "PercentageSalesMarginAVsCostB")>
    Margen
End Enum

End Namespace
