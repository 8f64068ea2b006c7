Imports System
Imports Sydadex

Public Class SydadexWebSiteProperties
  Implements IBindingProperties
  ''' <summary>
  ''' Fixed at SydadexWeb; there is no setter, so every instance reports this type.
  ''' </summary>
  Public ReadOnly Property Type As SiteTypes Implements IBindingProperties.Type
    Get
      Return SiteTypes.SydadexWeb
    End Get
  End Property
  Public Property Users As IUserGroup Implements IBindingProperties.Users

End Class
