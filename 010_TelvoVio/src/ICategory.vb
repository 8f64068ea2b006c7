''' <summary>
''' Marks a site category, with only IMetaDato's descriptive fields.
''' </summary>
Public Interface ICategory
    Inherits IMetaDato
End Interface
