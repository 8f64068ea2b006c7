' Maps short content kinds to MIME strings held in each Description; unknown comes first, so it is
' value 0 and the default.
Imports Sydadex.Sql

Public Enum MimeType
    <Description("application/unknown")>
    unknown

    <Description("text/plain")>
    text
    <Description("text/js")>
    js
    <Description("text/css")>
    css
    <Description("text/html")>
    html
    <Description("image/jpeg")>
    jpeg
    <Description("application/xml")>
    xml
    <Description("application/pdf")>
    pdf
    <Description("application/json")>
    json
    <Description("application/octet-stream")>
    stream

    <Description("image/png")>
    png
    <Description("image/x-icon")>
    ico
End Enum
