Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

''' <summary>
''' The catalog of a dashboard built on a cube: the cube's source catalog, read through the cube's
''' own connection when it has one.
''' </summary>
Public Class CubeCatalog
    Implements ICommonCatalog

    Public ReadOnly Property Cube As Cube

    Public Sub New(cube As Cube)
        Me.Cube = cube
        Dim source As ICommonCatalog = cube.SourceCatalog
        If source Is Nothing Then Throw New SydadexException(Literals.SourceCatalogOfCubeNotSet)
        Guid = cube.Guid
        DataSource = If(cube.Connection, source.DataSource)
        Name = source.Name
        Items = source.Items
        Snowflakes = source.Snowflakes
        Tables = source.Tables
        Joins = source.Joins
        Authorizations = source.Authorizations
        Dialect = source.Dialect
        DefaultFilterTypeForColumns = source.DefaultFilterTypeForColumns
        TableFilter = source.TableFilter
        DefaultLanguage = source.DefaultLanguage
        SecondaryLanguages = source.SecondaryLanguages
        Parameters = source.Parameters
        DocumentationUrl = source.DocumentationUrl
        ConnectionMode = source.ConnectionMode
        CustomConnection = source.CustomConnection
        ServerEndpoints = source.ServerEndpoints
        DocumentationLocation = source.DocumentationLocation
    End Sub

    Public Property Guid As String Implements ICatalog.Guid
    Public Property Name As String Implements ICatalog.Name
    Public Property DataSource As IDataSource Implements ICatalog.DataSource
    Public Property Items As IEnumerable(Of IBusinessItem) Implements ICatalog.Items
    Public Property Snowflakes As IEnumerable(Of ISnowflake) Implements ICatalog.Snowflakes
    Public Property Tables As List(Of ITable) Implements ICatalog.Tables
    Public Property Joins As List(Of IJoin) Implements ICatalog.Joins
    Public Property Authorizations As IEnumerable(Of IAuthorization) Implements ICatalog.Authorizations
    Public Property Dialect As SqlDialect Implements ICommonCatalog.Dialect
    Public Property DefaultFilterTypeForColumns As FilterType Implements ICommonCatalog.DefaultFilterTypeForColumns
    Public Property TableFilter As String Implements ICommonCatalog.TableFilter
    Public Property DefaultLanguage As Languages Implements ICommonCatalog.DefaultLanguage
    Public Property SecondaryLanguages As IEnumerable(Of Languages) Implements ICommonCatalog.SecondaryLanguages
    Public Property Parameters As IEnumerable(Of Parameter) Implements ICommonCatalog.Parameters
    Public Property DocumentationUrl As Uri Implements ICommonCatalog.DocumentationUrl
    Public Property ConnectionMode As ConnectionMode Implements ICommonCatalog.ConnectionMode
    Public Property CustomConnection As IDataSource Implements ICommonCatalog.CustomConnection
    Public Property ServerEndpoints As ServerEndpoints Implements ICommonCatalog.ServerEndpoints
    Public Property DocumentationLocation As IDirectoryLocation Implements ICommonCatalog.DocumentationLocation

    Public Sub OnParametersUpdated(updatedParameters As IEnumerable(Of Parameter)) Implements ICommonCatalog.OnParametersUpdated
    End Sub

End Class
