' Wraps an existing catalog so that a dashboard can add its own business items to it, while every
' other value is read from the wrapped catalog. The constructor points each user business item,
' including nested ones, back at this wrapper, so they work against the combined view. Items
' appends one extra folder item, holding the dashboard's top-level user items, after the original
' items. Only ConnectionMode and CustomConnection write through to the original catalog; every
' other property setter throws NotImplementedException. When serialized, the wrapper is replaced
' by a CommonCatalog snapshot of its current values, including the user folder.
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

<SerializationPriority(SerializationPriorities.CustomParameters)>
Public Class ReportCatalog
    Implements ICommonCatalog, ICustomSerialize
    ''' <summary>
    ''' Supplies the user business items merged into Items. The getter reads this list again on
    ''' every call, so later changes to the dashboard's list show up there.
    ''' </summary>
    Public ReadOnly Property Dashboard As Dashboard
    ''' <summary>
    ''' The dashboard must not be null, because its UserBusinessItems is read here.
    ''' </summary>
    Public Sub New(dashboard As Dashboard, originalCatalog As ICommonCatalog)
        Me.Dashboard = dashboard
        Me.OriginalCatalog = originalCatalog
        ' When the dashboard has no user items, nothing is bound and Items passes the original
        ' items through unchanged.
        If Not (Me.Dashboard.UserBusinessItems).IsNullOrEmpty Then
            ' The items are flattened with AllBusinessItems and materialized with ToList before
            ' ForEach runs. Binding happens only once, here, so items added to the dashboard
            ' afterwards are not bound by this constructor.
            Me.Dashboard.UserBusinessItems _
                .SelectMany(Function(item) item.AllBusinessItems) _
                .ToList _
                .ForEach(Sub(bi As UserBusinessItem) bi.SetCatalog(Me))
        End If
    End Sub

    ''' <summary>
    ''' The wrapped catalog. Every ICatalog and ICommonCatalog value except Items is read from it.
    ''' </summary>
    Public ReadOnly Property OriginalCatalog As ICommonCatalog

    Public Property Items As IEnumerable(Of IBusinessItem) Implements ICatalog.Items
        Get
            ' With no user items, the original sequence is returned as it is, with no folder
            ' added.
            If Dashboard.UserBusinessItems.IsNullOrEmpty Then Return OriginalCatalog.Items
            ' A new folder item is built on every read, so two reads never return the same
            ' instance. The fixed Guid string and the localized name are what identify the folder.
            Dim result As New UserBusinessItem With {
                    .Name = Literals.UserItems,
                    .Guid = "UserBusinessItemsFolder"
                    }
            ' The folder holds only the top-level user items; their nested items stay beneath them
            ' instead of being flattened.
            result.Items = Dashboard.UserBusinessItems
            ' Example: three original items and two user items give four entries, namely the three
            ' originals followed by one folder that holds the two user items.
            Return OriginalCatalog.Items.Concat({result})
        End Get
        Set(value As IEnumerable(Of IBusinessItem))
            Throw New NotImplementedException
        End Set
    End Property

    Public Sub OnParametersUpdated(updatedParameters As IEnumerable(Of Parameter)) Implements ICommonCatalog.OnParametersUpdated

    End Sub

    ''' <summary>
    ''' Written as the plain catalog it shows, which its text is read back as.
    ''' </summary>
    Public Function SerializeAs() As Object Implements ICustomSerialize.SerializeAs
        ' Items here goes through this wrapper's merged getter, so the snapshot contains the user
        ' folder, while every other value comes from the original catalog.
        Return New CommonCatalog With {.Guid = Guid, .Name = Name, .DataSource = DataSource, .Items = Items, .Tables = Tables,
            .Joins = Joins, .Snowflakes = Snowflakes, .Authorizations = Authorizations, .Dialect = Dialect,
            .DefaultFilterTypeForColumns = DefaultFilterTypeForColumns, .TableFilter = TableFilter, .DefaultLanguage = DefaultLanguage,
            .SecondaryLanguages = SecondaryLanguages, .Parameters = Parameters, .DocumentationUrl = DocumentationUrl,
            .ConnectionMode = ConnectionMode, .CustomConnection = CustomConnection, .ServerEndpoints = ServerEndpoints,
            .DocumentationLocation = DocumentationLocation}
    End Function

    Public Property DataSource As IDataSource Implements ICatalog.DataSource
        Get
            Return OriginalCatalog.DataSource
        End Get
        Set(value As IDataSource)
            Throw New NotImplementedException
        End Set
    End Property

    Public Property Dialect As SqlDialect Implements ICommonCatalog.Dialect
        Get
            Return OriginalCatalog.Dialect
        End Get
        Set(value As SqlDialect)
            Throw New NotImplementedException
        End Set
    End Property

    Public Property Guid As String Implements ICatalog.Guid
        Get
            Return OriginalCatalog.Guid
        End Get
        Set(value As String)
            Throw New NotImplementedException
        End Set
    End Property

    Public Property Name As String Implements ICatalog.Name
        Get
            Return OriginalCatalog.Name
        End Get
        Set(value As String)
            Throw New NotImplementedException
        End Set
    End Property

    Public Property Snowflakes As IEnumerable(Of ISnowflake) Implements ICatalog.Snowflakes
        Get
            Return OriginalCatalog.Snowflakes
        End Get
        Set(value As IEnumerable(Of ISnowflake))
            Throw New NotImplementedException
        End Set
    End Property

    Public Property Tables As List(Of ITable) Implements ICatalog.Tables
        Get
            Return OriginalCatalog.Tables
        End Get
        Set(value As List(Of ITable))
            Throw New NotImplementedException
        End Set
    End Property

    Public Property Authorizations As IEnumerable(Of IAuthorization) Implements ICatalog.Authorizations
        Get
            Return OriginalCatalog.Authorizations
        End Get
        Set(value As IEnumerable(Of IAuthorization))
            Throw New NotImplementedException
        End Set
    End Property

    Public Property Joins As List(Of IJoin) Implements ICatalog.Joins
        Get
            Return OriginalCatalog.Joins
        End Get
        Set(value As List(Of IJoin))
            Throw New NotImplementedException
        End Set
    End Property

    Public Property DefaultFilterTypeForColumns As FilterType Implements ICommonCatalog.DefaultFilterTypeForColumns
        Get
            Return OriginalCatalog.DefaultFilterTypeForColumns
        End Get
        Set(value As FilterType)
            Throw New NotImplementedException
        End Set
    End Property

    Public Property TableFilter As String Implements ICommonCatalog.TableFilter
        Get
            Return OriginalCatalog.TableFilter
        End Get
        Set(value As String)
            Throw New NotImplementedException
        End Set
    End Property

    Public Property DefaultLanguage As Languages Implements ICommonCatalog.DefaultLanguage
        Get
            Return OriginalCatalog.DefaultLanguage
        End Get
        Set(value As Languages)
            Throw New NotImplementedException
        End Set
    End Property

    Public Property SecondaryLanguages As IEnumerable(Of Languages) Implements ICommonCatalog.SecondaryLanguages
        Get
            Return OriginalCatalog.SecondaryLanguages
        End Get
        Set(value As IEnumerable(Of Languages))
            Throw New NotImplementedException
        End Set
    End Property

    Public Property Parameters As IEnumerable(Of Parameter) Implements ICommonCatalog.Parameters
        Get
            Return OriginalCatalog.Parameters
        End Get
        Set(value As IEnumerable(Of Parameter))
            Throw New NotImplementedException
        End Set
    End Property

    ''' <summary>
    ''' The connection settings are the original catalog's, which the dashboard sets through here.
    ''' </summary>
    Public Property ConnectionMode As ConnectionMode Implements ICommonCatalog.ConnectionMode
        Get
            Return OriginalCatalog.ConnectionMode
        End Get
        Set(value As ConnectionMode)
            ' The write lands on the original catalog itself, so anything else that holds that
            ' catalog also sees the new mode.
            OriginalCatalog.ConnectionMode = value
        End Set
    End Property

    Public Property CustomConnection As IDataSource Implements ICommonCatalog.CustomConnection
        Get
            Return OriginalCatalog.CustomConnection
        End Get
        Set(value As IDataSource)
            ' Like ConnectionMode, the new value is stored on the original catalog, not on this
            ' wrapper.
            OriginalCatalog.CustomConnection = value
        End Set
    End Property

    Public Property ServerEndpoints As ServerEndpoints Implements ICommonCatalog.ServerEndpoints
        Get
            Return OriginalCatalog.ServerEndpoints
        End Get
        Set(value As ServerEndpoints)
            Throw New NotImplementedException
        End Set
    End Property

    Public Property DocumentationLocation As IDirectoryLocation Implements ICommonCatalog.DocumentationLocation
        Get
            Return OriginalCatalog.DocumentationLocation
        End Get
        Set(value As IDirectoryLocation)
            Throw New NotImplementedException
        End Set
    End Property

    Public Property DocumentationUrl As Uri Implements ICommonCatalog.DocumentationUrl
        Get
            Return OriginalCatalog.DocumentationUrl
        End Get
        Set(value As Uri)
            Throw New NotImplementedException
        End Set
    End Property

End Class
