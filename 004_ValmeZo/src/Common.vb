' Holds the shared enumerations that the other files use: architectures, file types and their
' filter patterns, note formats, connection and data provider kinds, chart types, column formats,
' table-cleaning modes, aggregation kinds, Bootstrap styles and attribute names. Many members
' carry a Description or ExtensionDescription attribute that attaches display text or a file
' pattern, so the text shown for a value lives in the attribute, not in the member name. Members
' without an explicit number take their position, so reordering them changes the integer each one
' stands for.
Imports System.Xml
Imports Sydadex.Sql

#Region "Enum"

#Region "System"
''' <summary>
''' The Description texts repeat the member names, so the shown label equals the name.
''' </summary>
Public Enum Architectures
    <Description("x32")> x32
    <Description("x64")> x64
End Enum

''' <summary>
''' Each ExtensionDescription pairs a label with a file pattern. A label given with
''' GetType(Language.Literals) names a member of Language.Literals, such as "SqlFiles". A label
''' given alone is used as written, such as "HTML". A pattern holds one or more globs joined by "|".
''' For example, html yields "*.html|*.htm". NameOf(member) writes the member's own name into its
''' pattern, so renaming a member changes its glob too.
''' </summary>
Public Enum FileExtensions
    ''' <summary>
    ''' Yields "*.sql". The tmp member below joins two names into "*.sql.tmp".
    ''' </summary>
    <ExtensionDescription(GetType(Language.Literals), "SqlFiles", "*." & NameOf(sql))> sql
    ''' <summary>
    ''' Ficheros temporales generados por Sydadex.Console
    ''' </summary>
    <ExtensionDescription(GetType(Language.Literals), "TmpFiles", "*." & NameOf(sql) & "." & NameOf(tmp))> tmp
    ''' <summary>
    ''' batch, schedule and action use double extensions such as "*.batch.sql", so their files also
    ''' end in .sql.
    ''' </summary>
    <ExtensionDescription(GetType(Language.Literals), "BatchFiles", "*." & NameOf(batch) & ".sql")> batch
    <ExtensionDescription(GetType(Language.Literals), "ScheduleFiles", "*." & NameOf(schedule) & ".sql")> schedule

    ''' <summary>
    ''' A single filter made of five globs: *.sql, *.sqlreport, *.cml, *.metadata and *.job.
    ''' </summary>
    <ExtensionDescription(GetType(Language.Literals), "EtlFiles", "*." + NameOf(sql) + "|" + "*." + "sqlreport" + "|" + "*." + "cml" + "|" + "*." + NameOf(metadata) + "|" + "*." + NameOf(job) + "")> EtlFiles
    <ExtensionDescription(GetType(Language.Literals), "ExecutableFiles", "*." & NameOf(exe))> exe

    <ExtensionDescription("HTML", "*." & NameOf(html) & "|*." & NameOf(htm))> html
    <ExtensionDescription(GetType(Language.Literals), "Action", "*." & NameOf(action) & ".sql")> action
    <ExtensionDescription("Markdown", "*." & NameOf(md) & "|*." & NameOf(markdown))> md
    <ExtensionDescription("PDF", "*." & NameOf(pdf))> pdf
    <ExtensionDescription("Microsoft Word", "*." & NameOf(doc))> doc

    <ExtensionDescription(GetType(Language.Literals), "SydadexEtlProject", "*." & NameOf(etlproj))> etlproj
    <ExtensionDescription(GetType(Language.Literals), "Configuration", "*." & NameOf(config))> config
    ''' <summary>
    ''' txt and cdbtxt share the TextFile label. txt also takes *.csv, which csv below matches on
    ''' its own.
    ''' </summary>
    <ExtensionDescription(GetType(Language.Literals), "TextFile", "*." & NameOf(txt) & "|*.csv")> txt
    <ExtensionDescription(GetType(Language.Literals), "TextFile", "*." & NameOf(cdbtxt))> cdbtxt
    ''' <summary>
    ''' Shares the Catalog label with the catalog member below, but the two patterns differ.
    ''' </summary>
    <ExtensionDescription(GetType(Language.Literals), "Catalog", "*." & NameOf(metadata))> metadata
    <ExtensionDescription(GetType(Language.Literals), "Report", "*." & NameOf(rep))> rep

    ''' <summary>
    ''' The pattern "*.report" is written out rather than built with NameOf, so it does not follow
    ''' the member name WebReport.
    ''' </summary>
    <ExtensionDescription(GetType(Language.Literals), "WebReport", "*.report")> WebReport
    <ExtensionDescription(GetType(Language.Literals), "Catalog", "*." & NameOf(catalog))> catalog
    <ExtensionDescription("CSHTML", "*." & NameOf(cshtml))> cshtml
    <ExtensionDescription("Liquid", "*.liquid")> LiquidFile
    <ExtensionDescription("CommonMark", "*.commonmark")> CommonMark
    <ExtensionDescription("XML", "*." & NameOf(xml))> xml
    <ExtensionDescription("CXML", "*." & NameOf(cxml))> cxml
    <ExtensionDescription(GetType(Language.Literals), "UserData", "*." & NameOf(userdata))> userdata

    <ExtensionDescription(GetType(Language.Literals), "RtfFormat", "*." & NameOf(rtf))> rtf
    ''' <summary>
    ''' Combines the png, jpeg, bmp, tiff and emf patterns below into one filter.
    ''' </summary>
    <ExtensionDescription(GetType(Language.Literals), "ImageFiles", "*.png|*.jpeg|*.jpg|*.jpe|*.bmp|*.tiff|*.tif|*.emf")> ImageFiles
    <ExtensionDescription(GetType(Language.Literals), "PngImage", "*." & NameOf(png))> png
    <ExtensionDescription(GetType(Language.Literals), "JpegImage", "*." & NameOf(jpeg) & "|*.jpg|*.jpe")> jpeg
    <ExtensionDescription(GetType(Language.Literals), "BmpImage", "*.bmp")> bmp
    <ExtensionDescription(GetType(Language.Literals), "TIFFImage", "*." & NameOf(tiff) & "|*.tif")> tiff
    <ExtensionDescription(GetType(Language.Literals), "EmfImage", "*." & NameOf(emf))> emf
    <ExtensionDescription(GetType(Language.Literals), "Job", "*." & NameOf(job))> job
    <ExtensionDescription("Endpoint", "*." & NameOf(endpoint))> endpoint
    <ExtensionDescription(GetType(Language.Literals), "LocalCube", "*." & NameOf(cube))> cube
    <ExtensionDescription("Zip", "*." & NameOf(zip) & "|*." & NameOf(zipx))> zip
    <ExtensionDescription("Backup", "*." & NameOf(bak))> bak
    <ExtensionDescription("Microsoft Excel", "*." & NameOf(xlsx))> xlsx
    <ExtensionDescription(GetType(Language.Literals), "CsvFiles", "*.csv")> csv
    <ExtensionDescription("ShapeFiles", "*." & NameOf(shp))> shp

    <ExtensionDescription(GetType(Language.Literals), "XpsFiles", "*." & NameOf(xps))> xps
    <ExtensionDescription(GetType(Language.Literals), "TestsResults", "*." & NameOf(trx))> trx
    <ExtensionDescription(GetType(Language.Literals), "PrintableReport", "*." & NameOf(prn))> prn
    <ExtensionDescription("Nuget Package", "*." & NameOf(nupkg))> nupkg

    ''' <summary>
    ''' "*.*" matches any file name.
    ''' </summary>
    <ExtensionDescription(GetType(Language.Literals), "All", "*.*")> all

    ''' <summary>
    ''' Has no attribute, so it carries neither a label nor a pattern.
    ''' </summary>
    Unknown

    ' Second extensions that the patterns above name: zip, html, md and WebReport take them.
    zipx
    htm
    markdown
    report

    ' A registered server explorer's item kinds: listed, never read as a file pattern.
    Database
    OtherServer

    ' A site's page kinds: a section's or category's index page, never read as a file pattern.
    Category
End Enum
#End Region

#Region "Note"
Public Enum BasicFormatTypes
    [Default]
    TextWithoutFormat
    Hyperlink
End Enum
#End Region

#Region "Execution and cancellation"
Public Enum ConnectionMode
    [Default]
    Custom
End Enum

Public Enum SydadexXmlChartType
    Bars
    HoritzontalBars
    Lines
    Pie
    Areas
    CurvedLines
    Points
    Bubbles
    Gauges
End Enum

#End Region

#End Region

#Region "Presentacion"
Public Enum ColumnFormatType
    Text
    Number
    [Date]
    Currency
    Percentage
End Enum

Public Enum CustomProtocols
    s3
    github
End Enum

Public Enum DataProviders
    SqlServer
    ODBC
    OLEDB
End Enum

Public Enum ConnectionStates
    Open
    Closed
    Executing
    Cancelled
    Broken
    Fetching
End Enum

#End Region

#Region "ETL"
''' <summary>
''' Each Description holds the SQL wording for its mode. None has no Description.
''' </summary>
Public Enum CleanTableMode
    None

    <Description("DELETE")>
    Delete

    <Description("TRUNCATE")>
    Truncate

    <Description("DROP TABLE IF EXISTS")>
    Drop

    ''' <summary>
    ''' The Create modes clean a table that may not exist yet: the load creates it afterwards.
    ''' </summary>
    <Description("IF EXISTS DELETE")>
    CreateOrDeleteData

    <Description("IF EXISTS TRUNCATE")>
    CreateOrTruncateData

    ''' <summary>
    ''' One DELETE of all the rows, as CreateOrDeleteData.
    ''' </summary>
    <Description("DELETE IN ONE STEP")>
    OneStepDeleteMode
End Enum

''' <summary>
''' Labels come from Language.Literals members named through NameOf, so renaming a literal breaks
''' the build rather than the lookup.
''' </summary>
Public Enum HyperlinkMode
    <Description(GetType(Language.Literals), NameOf(Language.Literals.OpenBrowser))>
    Browser

    <Description(GetType(Language.Literals), NameOf(Language.Literals.GetCall))>
    [GET]

    <Description(GetType(Language.Literals), NameOf(Language.Literals.PostCall))>
    POST
End Enum

#End Region

#Region "Cube"

Public Enum DataBaseObjectTypes

    <Description("DATABASE")>
    DataBase

    <Description("SCHEMA")>
    Schema
End Enum

Public Enum ComponentType
    Server
    Knockout
End Enum


#End Region

#Region "Analytical queries"
''' <summary>
''' The numbers are explicit, 0 to 6, so stored values stay fixed if members move. Default (0) and
''' None (1) are distinct choices.
''' </summary>
Public Enum AggregationTypes
    <Description(GetType(Language.Literals), NameOf(Language.Literals._Default))>
    [Default] = 0

    <Description(GetType(Language.Literals), NameOf(Language.Literals.None))>
    None = 1

    <Description(GetType(Language.Literals), NameOf(Language.Literals.Sum))>
    Sum = 2

    <Description(GetType(Language.Literals), NameOf(Language.Literals.Minimum))>
    Min = 3

    <Description(GetType(Language.Literals), NameOf(Language.Literals.Maximum))>
    Max = 4

    <Description(GetType(Language.Literals), NameOf(Language.Literals.Average))>
    Avg = 5

    <Description(GetType(Language.Literals), NameOf(Language.Literals.Count))>
    Count = 6
End Enum


Public Enum BootstrapType
    [Default]
    Primary
    Success
    Info
    Warning
    Danger
    Link
    Muted
End Enum

''' <summary>
''' Only Id has a Description, the lowercase "id". The other members have no text attached.
''' </summary>
Public Enum CommonAttributeNames
    <Description("id")>
    Id
    Text
    Value
    Format
    IsTargetForAttributes
    IsSearchable

    ''' <summary>
    ''' These SuppressMessage attributes only silence a code-analysis rule and change no behavior.
    ''' </summary>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1707")> BindValue
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1707")> BindText
    Type

End Enum
#End Region

#If False Then ' Other version of MessageStyleEnum; MessageStyleEnum.vb holds the one built.
Public Enum MessageStyleEnum
    Waiting = 1
    Correct = 2
    Info = 3
    Warning = 4
    [Error] = 5
End Enum
#End If

Namespace Mail
Namespace SMTP
    Public Enum ServerType
        Outlook
        GMail
    End Enum
End Namespace
End Namespace
