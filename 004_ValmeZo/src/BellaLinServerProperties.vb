Imports System.Data.Common
Imports Sydadex.Sql

Public Class BellaLinServerProperties
    Implements IBindingProperties

    ''' <summary>
    ''' The type is fixed to SiteTypes.BellaLinServer for every instance; Users is the only value a
    ''' binding can set.
    ''' </summary>
    ReadOnly Property Type As SiteTypes Implements IBindingProperties.Type
        Get
            Return SiteTypes.BellaLinServer
        End Get
    End Property

    Property Users As IUserGroup Implements IBindingProperties.Users
End Class
