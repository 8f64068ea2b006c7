Public Interface IBindingProperties
    ''' <summary>
    ''' Type is read-only, while Users can be replaced.
    ''' </summary>
    ReadOnly Property Type() As SiteTypes
    Property Users() As IUserGroup
End Interface
