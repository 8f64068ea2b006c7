' Export targets. Each file format's Description holds its extension, while PrintPreview and Image
' carry none.
Imports Sydadex.Sql

Public Enum ExportTypes
    PrintPreview

    <Description("pdf")>
    PDF

    <Description("rtf")>
    RTF

    <Description("csv")>
    CSV

    <Description("html")>
    HTML

    <Description("xlsx")>
    Excel

    Image

    <Description("xps")>
    XPS

End Enum
