''' <summary>
''' Marks a site author; it adds nothing to IMetaDato's fields.
''' </summary>
Public Interface IAuthor
    Inherits IMetaDato
End Interface
