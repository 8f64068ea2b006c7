''' <summary>
''' A catalog of the product: the Sydadex.Sql catalog with its dialect, languages and parameters.
''' </summary>
Public Interface ICommonCatalog
    Inherits ICatalog
    Property Dialect As SqlDialect
    Property DefaultFilterTypeForColumns As FilterType
    Property TableFilter As String
    Property DefaultLanguage As Languages
    Property SecondaryLanguages As IEnumerable(Of Languages)
    Property Parameters As IEnumerable(Of Parameter)
    Property DocumentationUrl As Uri
    Property ConnectionMode As ConnectionMode
    Property CustomConnection As IDataSource
    Property ServerEndpoints As ServerEndpoints
    Property DocumentationLocation As IDirectoryLocation
    Sub OnParametersUpdated(updatedParameters As IEnumerable(Of Parameter))
End Interface
