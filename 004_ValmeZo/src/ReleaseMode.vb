' Names release modes, each labelled in its Description; None, value 0, is labelled Development.
Imports Sydadex.Sql

Public Enum ReleaseMode
    <Description("Development")>
    None

    <Description("Standard Release")>
    Squirrel

    <Description("MSI Release")>
    MSI

    <Description("Nuget Release (for web apps)")>
    WebNuget

    <Description("Nuget Release")>
    Nuget

End Enum
