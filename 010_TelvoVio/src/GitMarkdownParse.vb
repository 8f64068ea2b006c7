Imports CommonMark
Imports CommonMark.Syntax

Enum ParagraphType
    Normal
    Code
    Html
    List
End Enum

''' <summary>
''' Each mark's Description holds its Markdown marker text; the heading and quote markers end in a
''' space, and Strike, Mark and Underline carry bare tag names rather than symbols.
''' </summary>
Enum MarkdownMarks
    None

    <Sql.Description("**")>
    Bold

    <Sql.Description("*")>
    Emphasis

    <Sql.Description("```")>
    Code

    <Sql.Description("s")>
    Strike

    <Sql.Description("mark")>
    Mark

    <Sql.Description("u")>
    Underline

    <Sql.Description("# ")>
    H1

    <Sql.Description("## ")>
    H2

    <Sql.Description("### ")>
    H3

    <Sql.Description("#### ")>
    H4

    <Sql.Description("##### ")>
    H5

    <Sql.Description("###### ")>
    H6

    <Sql.Description("> ")>
    Quote

    <Sql.Description("")>
    RawHtml
End Enum
