''' <summary>
''' Kinds of site; SydadexXmlSite, with numeric value 0, is the only member.
''' </summary>
Public Enum SiteTypes
    SydadexXmlSite
End Enum
