' Names the kinds of site, each labelled through a Language.Literals key that matches its member
' name except for SydadexXmlSite.
Imports Sydadex.Sql

Public Enum SiteTypes
    <Description(GetType(Language.Literals), "BellaLinServer")>
    BellaLinServer

    <Description(GetType(Language.Literals), "SydadexXmlSiteParenthesesDiscontinued")>
    SydadexXmlSite

    <Description(GetType(Language.Literals), "SydadexWebServer")>
    SydadexWeb

    <Description(GetType(Language.Literals), "JsonApiService")>
    JsonApi
End Enum
