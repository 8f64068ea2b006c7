' Read-only binding settings of a site: host, site type, authentication mode and anonymous access,
' under the SDL name BINDING INFO.
Imports System.Web
Imports Sydadex.Sql

<SDL("BINDING INFO")>
Public Interface IBindingInfo
    ReadOnly Property Host() As String
    ReadOnly Property SiteType() As SiteTypes
    ReadOnly Property AuthenticationMode As SydadexAuthenticationMode
    ReadOnly Property AllowAnonymousAccess() As Boolean
End Interface
