' A named, described URL, the element type of the site's Links and SocialLinks.
Imports Sydadex.Sql
<SDL("SITE LINK", SerializationModes.Inline)>
Public Interface ILink
    Property Name As String
    Property Description As String
    Property Url As String
End Interface
