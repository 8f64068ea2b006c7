''' <summary>
''' Lists the RTF text styles; every member except None carries its RTF markup in a Description
''' attribute: control words for bold, italic, strike and underline, braced style entries for
''' highlight, HTML, code, normal, quote and headings, and indentation words for lists.
''' </summary>
Public Enum RtfStyles
    None

    <Sql.Description("\b")>
    Bold

    <Sql.Description("\i")>
    Italic

    <Sql.Description("\strike")>
    Strike

    <Sql.Description("\ul")>
    Underline

    <Sql.Description("{\cs11 HighLight;}")>
    Mark

    <Sql.Description("{\cs12 HTML;}")>
    RawHtml

    <Sql.Description("{\cs13 Code;}")>
    Code

    <Sql.Description("{\ql Normal;}")>
    Normal

    <Sql.Description("{\s1 Cita;}")>
    Quote

    <Sql.Description("{\s3 H1;}")>
    H1

    <Sql.Description("{\s4 H2;}")>
    H2

    <Sql.Description("{\s5 H3;}")>
    H3

    <Sql.Description("{\s6 H4;}")>
    H4

    <Sql.Description("{\s7 H5;}")>
    H5

    <Sql.Description("{\s8 H6;}")>
    H6

    <Sql.Description("\ilvl0\ls1\fi-360\li720")>
    BulletList

    <Sql.Description("\ilvl0\ls****\fi-360\li720")>
    OrderedList
End Enum
