' Enumerates AWS regions with their region codes as descriptions, and the product family with
' display names. The Description, not the member name, carries the shown name. For example,
' BellaLin is described as "Sydadex Analysis" and SydadexErp as "Sydadex Oblavan".
Imports Sydadex.Sql

Public Enum AmazonRegions
    <Description("eu-west-1")> EUWest1
    <Description("eu-west-2")> EUWest2
    <Description("eu-west-3")> EUWest3
    <Description("us-east-1")> UsEast1
End Enum


''' <summary>
''' The CA1027 suppression only silences that rule. The values are sequential, not combinable flags.
''' </summary>
<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Design", "CA1027")>
Public Enum SydadexProducts
    None

    <Description("Sydadex ETL")>
    SydadexETL

    <Description("Sydadex Analysis")>
    BellaLin

    <Description("Sydadex Metadata")>
    SydadexMetadata

    <Description("Sydadex Console")>
    SydadexConsole

    <Description("Sydadex Excel")>
    QuanoRex

    <Description("Sydadex Reporting")>
    SydadexReporting

    <Description("Sydadex Administrator")>
    SydadexAdministrator

    <Description("Sydadex Oblavan")>
    SydadexErp

    <Description("Sydadex Jobs")>
    SydadexJobs

    <Description("Sydadex Server")>
    SydadexServer

    <Description("DralaZa")>
    DralaZa
End Enum

''' <summary>
''' Declares no members.
''' </summary>
Public Interface IProductLicense

End Interface
