''' <summary>
''' Settings shared by site bindings: a fixed site type and a user group.
''' </summary>
Public Interface IBindingProperties
    ReadOnly Property Type As SiteTypes
    Property Users As IUserGroup
End Interface
