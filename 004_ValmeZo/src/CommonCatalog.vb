Imports Sydadex.Sql

''' <summary>
''' A catalog as its file holds it, and as a dashboard's catalog is read back: its tables, joins
''' and business items, pointed at this catalog once it is read.
''' </summary>
Public Class CommonCatalog
    Implements ICommonCatalog, IInitialize

    Public Property Guid As String Implements ICatalog.Guid
    Public Property Name As String Implements ICatalog.Name
    Public Property DataSource As IDataSource Implements ICatalog.DataSource
    Public Property Items As IEnumerable(Of IBusinessItem) Implements ICatalog.Items
    Public Property Tables As List(Of ITable) Implements ICatalog.Tables
    Public Property Joins As List(Of IJoin) Implements ICatalog.Joins
    Public Property Snowflakes As IEnumerable(Of ISnowflake) Implements ICatalog.Snowflakes
    Public Property Authorizations As IEnumerable(Of IAuthorization) Implements ICatalog.Authorizations
    Public Property Dialect As SqlDialect Implements ICommonCatalog.Dialect
    Public Property DefaultFilterTypeForColumns As FilterType Implements ICommonCatalog.DefaultFilterTypeForColumns
    Public Property TableFilter As String Implements ICommonCatalog.TableFilter
    Public Property DefaultLanguage As Languages Implements ICommonCatalog.DefaultLanguage
    Public Property SecondaryLanguages As IEnumerable(Of Languages) Implements ICommonCatalog.SecondaryLanguages
    Public Property Parameters As IEnumerable(Of Parameter) = New Parameter() {} Implements ICommonCatalog.Parameters
    Public Property DocumentationUrl As Uri Implements ICommonCatalog.DocumentationUrl
    Public Property ConnectionMode As ConnectionMode Implements ICommonCatalog.ConnectionMode
    Public Property CustomConnection As IDataSource Implements ICommonCatalog.CustomConnection
    Public Property ServerEndpoints As ServerEndpoints Implements ICommonCatalog.ServerEndpoints
    Public Property DocumentationLocation As IDirectoryLocation Implements ICommonCatalog.DocumentationLocation

    Public Sub OnParametersUpdated(updatedParameters As IEnumerable(Of Parameter)) Implements ICommonCatalog.OnParametersUpdated
    End Sub

    ''' <summary>
    ''' Points its tables, joins and business items, which are read without their catalog, at it.
    ''' </summary>
    Public Sub Initialize() Implements IInitialize.Initialize
        Tables?.ForEach(Sub(table) table.Catalog = Me)
        Joins?.ForEach(Sub(join) join.Catalog = Me)
        Me.AllBusinessItems.ForEach(Sub(item) item.Catalog = Me)
    End Sub

End Class
