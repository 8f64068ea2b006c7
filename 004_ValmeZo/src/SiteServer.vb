' The sites that serve requests and their signed-in users, as CurrentWebRequest reads them.
' Config.Bindings is filled by the web host that serves the sites: with no host running, the list
' stays empty and a request is served by no site.
Imports Sydadex.Sql

''' <summary>
''' A site served under a binding, with the users signed in to it by session key.
''' </summary>
Public Class SiteServer
    Public Property Config As BindingConfiguration
    Public ReadOnly Property AuthenticatedUsers As New StringDictionary(Of String)
End Class

Public Class SiteServers
    Inherits List(Of SiteServer)

    ''' <summary>
    ''' The first enabled site whose binding's host takes the address, or Nothing.
    ''' </summary>
    Public Function GetSite(uri As Uri) As SiteServer
        Return Me.FirstOrDefault(Function(s) s.Config IsNot Nothing AndAlso s.Config.IsEnabled AndAlso s.Config.Host IsNot Nothing AndAlso s.Config.Host.Contains(uri))
    End Function
End Class

Partial Public MustInherit Class Config
    ''' <summary>
    ''' The sites the program serves.
    ''' </summary>
    Public Shared ReadOnly Property Bindings As New SiteServers
End Class
