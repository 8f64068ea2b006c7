''' <summary>
''' Gives an item a settable sequence of the IAuthorization entries attached to it.
''' </summary>
Public Interface IAuthorizable
    Property Authorizations As IEnumerable(Of IAuthorization)
End Interface
