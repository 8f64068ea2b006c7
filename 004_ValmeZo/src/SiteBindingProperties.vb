''' <summary>
''' Type is read-only and fixed to SydadexXmlSite. Only the routing flags, index document and users
''' can be set.
''' </summary>
Public Class SiteBindingProperties
    Implements IBindingProperties
    Public ReadOnly Property Type As SiteTypes = SiteTypes.SydadexXmlSite Implements IBindingProperties.Type
    Public Property IndexDocument As String
    Public Property RouteMarkdownFiles As Boolean
    Public Property RouteSydadexXmlFiles As Boolean
    Public Property Users As IUserGroup Implements IBindingProperties.Users
End Class
