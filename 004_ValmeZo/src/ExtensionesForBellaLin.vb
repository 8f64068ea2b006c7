Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesForBellaLin

    ''' <summary>
    ''' The font that results from laying overriding on top of baseFont: what overriding sets wins,
    ''' what it leaves unset comes from baseFont. Either may be Nothing.
    ''' </summary>
    <Extension>
    Public Function Combine(baseFont As IFontProperties, overriding As IFontProperties) As IFontProperties
        If overriding Is Nothing OrElse overriding.IsEmpty Then Return baseFont
        If baseFont Is Nothing OrElse baseFont.IsEmpty Then Return overriding
        Return New FontProperties With {
            .FontName = If(overriding.FontName, baseFont.FontName),
            .FontSize = If(overriding.FontSize, baseFont.FontSize),
            .ForegroundColor = If(overriding.ForegroundColor, baseFont.ForegroundColor),
            .UnderlineColor = If(overriding.UnderlineColor, baseFont.UnderlineColor),
            .UnderlineType = If(overriding.UnderlineType <> UnderlineTypes.None, overriding.UnderlineType, baseFont.UnderlineType),
            .StrikeoutType = If(overriding.StrikeoutType <> StrikeoutTypes.None, overriding.StrikeoutType, baseFont.StrikeoutType),
            .AllCapitals = overriding.AllCapitals OrElse baseFont.AllCapitals,
            .IsBold = overriding.IsBold OrElse baseFont.IsBold,
            .IsItalic = overriding.IsItalic OrElse baseFont.IsItalic,
            .Subscript = overriding.Subscript OrElse baseFont.Subscript,
            .Superscript = overriding.Superscript OrElse baseFont.Superscript}
    End Function

    ''' <summary>The path with web slashes: "a\b" gives "a/b".</summary>
    <Extension>
    Public Function ReplaceWindowsSlashesForWebSlashes(path As String) As String
        Return path?.Replace("\"c, "/"c)
    End Function

    ''' <summary>The report definitions under this one, at every depth.</summary>
    <Extension>
    Public Function AllItems(definition As ReportDefinition) As IEnumerable(Of IReportDefinition)
        Return definition.Items.EmptyIfNull.AllRecursive(Function(item) If(TryCast(item, ReportDefinition)?.Items, Enumerable.Empty(Of IReportDefinition)()))
    End Function

End Module
