''' <summary>
''' Combines IFileDefinition with a group of ICatalogDefinition items typed to CatalogDefinition.
''' </summary>
Public Interface ICatalogDefinition
    Inherits IFileDefinition, ILocalCollectionGroup(Of CatalogDefinition, ICatalogDefinition)
End Interface
