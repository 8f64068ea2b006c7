' Maps markdown mark kinds to their opening and closing text and to stylesheet names. Underline,
' mark and strike are wrapped as HTML tags built from their Description attribute. Every other
' mark uses the attribute text unchanged as both opening and closing sign.
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Friend Module ExtensionesdeMarkdownMarks

    Private PlainHtmlMarks As New List(Of MarkdownMarks) From {
        MarkdownMarks.Underline,
        MarkdownMarks.Mark,
        MarkdownMarks.Strike}
    Friend EscapableChars As String() = {"{", "}", "\", "*", "_", "<", ">", "&", "#", "`"}

    <Runtime.CompilerServices.Extension>
    Public Function Opensign(mark As MarkdownMarks) As String
        If PlainHtmlMarks.Contains(mark) Then
            ' A Description of x gives <x> here, and CloseSign gives </x> for the same mark.
            Return $"<{mark.DescriptionAttribute}>"
        Else
            Return mark.DescriptionAttribute
        End If
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function CloseSign(mark As MarkdownMarks) As String
        If PlainHtmlMarks.Contains(mark) Then
            Return $"</{mark.DescriptionAttribute}>"
        Else
            Return mark.DescriptionAttribute
        End If
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function StyleSheetName(mark As MarkdownMarks) As String
        ' H1 to H6 map to their own names and Quote maps to Cita; these seven are the only marks
        ' with a paragraph style name here.
        Select Case mark
            Case MarkdownMarks.H1
                Return "H1"
            Case MarkdownMarks.H2
                Return "H2"
            Case MarkdownMarks.H3
                Return "H3"
            Case MarkdownMarks.H4
                Return "H4"
            Case MarkdownMarks.H5
                Return "H5"
            Case MarkdownMarks.H6
                Return "H6"
            Case MarkdownMarks.Quote
                Return "Cita"
            Case Else
                ' An empty string means the mark has no style name in this method.
                Return String.Empty
        End Select
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function CStyleSheetName(mark As MarkdownMarks) As String
        ' Only Mark, RawHtml and Code get a name here, and none of them overlaps with
        ' StyleSheetName, so each mark has a name from at most one of the two methods.
        Select Case mark
            Case MarkdownMarks.Mark
                Return "HighLight"
            Case MarkdownMarks.RawHtml
                Return "HTML"
            Case MarkdownMarks.Code
                Return "Code"
            Case Else
                Return String.Empty
        End Select
    End Function


End Module
