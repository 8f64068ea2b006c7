''' <summary>
''' Binding properties for a JSON API site; Type is always SiteTypes.JsonApi.
''' </summary>
Public Class JsonApiSiteProperties
    Implements IBindingProperties

    Public ReadOnly Property Type As SiteTypes = SiteTypes.JsonApi Implements IBindingProperties.Type
    Public Property Users As IUserGroup Implements IBindingProperties.Users

End Class
