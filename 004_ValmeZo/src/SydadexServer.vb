' Describes a server's identity and the URL templates it exposes, and runs queries by formatting
' zipped SQL into a template and downloading the response as a DataTable. Catalog and report lists
' are stored in interface-typed backing properties and read back through concrete-typed views that
' cast each element. PublicInfo downloads a published info document and deserializes it, wrapping
' any failure in SydadexException. IServer and IServerConfig declare what a server and its
' configuration expose.
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography
Imports Sydadex.Sql

Public Class SydadexServer
    Implements IServer

    Public Property ServerAddress As Uri Implements IServer.ServerAddress
    Public Property SydadexServerVersion As String Implements IServer.SydadexServerVersion
    Public Property Name As String Implements IServer.Name
    Public Property CurrentUser As String Implements IServer.CurrentUser
    Public Property CurrentUserGroups As IEnumerable(Of String) Implements IServer.CurrentUserGroups
    Public Property ActiveDirectoryRoot As String Implements IServer.ActiveDirectoryRoot
    Public Property ServerDomainName As String Implements IServer.ServerDomainName
    Public Property IisUserDomainName As String Implements IServer.IisUserDomainName

    ''' <summary>
    ''' The private backing properties implement the IServer members, so interface callers see
    ''' ICatalogDefinition and IReportDefinition items while class callers use the concrete-typed
    ''' properties below.
    ''' </summary>
    Private Property _Catalogs As IEnumerable(Of ICatalogDefinition) Implements IServer.Catalogs
    Private Property _QueryReports As IEnumerable(Of IReportDefinition) Implements IServer.QueryReports

    Public Property CatalogsUrl As Uri Implements IServer.CatalogsUrl
    Public Property ReportsUrl As Uri Implements IServer.ReportsUrl

    Public Property Catalogs As IEnumerable(Of CatalogDefinition)
        Get
            ' Returns an empty array when nothing was set. Otherwise it returns a lazy query that
            ' casts each element when enumerated, so an element of another ICatalogDefinition type
            ' throws InvalidCastException during enumeration, not at assignment.
            Return If(_Catalogs Is Nothing, {}, (From cat In _Catalogs Select CType(cat, CatalogDefinition)))
        End Get
        Set
            _Catalogs = Value
        End Set
    End Property
    Public Property QueryReports As IEnumerable(Of ReportDefinition)
        Get
            ' Works like Catalogs: empty when unset, otherwise each element is cast to
            ' ReportDefinition as it is enumerated.
            Return If(_QueryReports Is Nothing, {}, (From qr In _QueryReports Select CType(qr, ReportDefinition)))
        End Get
        Set
            _QueryReports = Value
        End Set
    End Property

    ''' <summary>
    ''' The templates are passed to String.Format with a single argument, so {0} receives the zipped
    ''' SQL, and a template using {1} or higher would throw FormatException.
    ''' </summary>
    Public Property DataUrl As String Implements IServer.DataUrl
    Public Property SchemaUrl As String Implements IServer.SchemaUrl
    Public Property DataWithSchemaUrl As String Implements IServer.DataWithSchemaUrl
    Public Property CheckAccessTypeUrl As String Implements IServer.CheckAccessTypeUrl
    Public Property AccessibleTreeUrl As String Implements IServer.AccessibleTreeUrl
    Public Property SaveFileUrl As String Implements IServer.SaveFileUrl
    Public Property LogsUrl As String Implements IServer.LogsUrl
    Public Property InfoUrl As String Implements IServer.InfoUrl

    Function ExecuteSelect(sql As String) As DataTable
        ' The SQL is zipped as given, whereas GetSchema first passes it through EnUnaLinea.
        Dim url = String.Format(DataWithSchemaUrl, sql.Zip).ToUri
        Return url.DownloadDataTable
    End Function

    Function GetSchema(sydadexSql As String) As DataTable
        Dim url = String.Format(SchemaUrl, sydadexSql.EnUnaLinea.Zip).ToUri
        Return url.DownloadDataTable
    End Function

    Public Property SintaxErrors As IEnumerable(Of String) Implements IServer.SintaxErrors
    ''' <summary>
    ''' The getter always reads Device.DeviceGuid and the setter discards its value, so assigning
    ''' this property, including during deserialization, changes nothing.
    ''' </summary>
    Public Property DeviceGuid As String Implements IServer.DeviceGuid
        Get
            Return Device.DeviceGuid
        End Get
        Set(value As String)
        End Set
    End Property

End Class


<SDL("Info")>
Public Class PublicInfo
    ''' <summary>
    ''' This is a public shared mutable field, so every Create call uses whatever value it holds at
    ''' that moment.
    ''' </summary>
    Public Shared PublicInfoUrl As New Uri("http://www.vendor-info.example/info_v4.txt")

    Public Property SydadexServer As Uri
    Public Property Setups As Uri
    Shared Function Create() As PublicInfo

        ' Any download or parse failure is rethrown as SydadexException naming the URL, with the
        ' original as inner exception.
        Try
            Return PublicInfoUrl.SydadexDeserializeFast(Of PublicInfo)()
        Catch ex As Exception

            Throw New SydadexException(String.Format(Language.Literals.CouldNotAccessToParameter, PublicInfoUrl), ex)
        End Try

    End Function

End Class
<SDL("SERVER")>
Public Interface IServer

    Property Name As String
    Property ServerAddress As Uri
    Property CatalogsUrl As Uri
    Property ReportsUrl As Uri
    Property Catalogs As IEnumerable(Of ICatalogDefinition)
    Property QueryReports As IEnumerable(Of IReportDefinition)
    Property CurrentUser As String
    Property CurrentUserGroups As IEnumerable(Of String)
    Property SydadexServerVersion As String
    Property ActiveDirectoryRoot As String
    Property ServerDomainName As String
    Property IisUserDomainName As String
    Property DeviceGuid As String
    Property DataUrl As String
    Property SchemaUrl As String
    Property DataWithSchemaUrl As String
    Property AccessibleTreeUrl As String
    Property SaveFileUrl As String
    Property LogsUrl As String
    Property InfoUrl As String
    Property CheckAccessTypeUrl As String
    Property SintaxErrors As IEnumerable(Of String)

End Interface

<SDL("SERVER CONFIGURATION")>
Public Interface IServerConfig
    ReadOnly Property BaseUri As Uri
    ReadOnly Property StartupTime As String
    ReadOnly Property User As AuthenticatedUser
    ReadOnly Property ComputerName As String
    ReadOnly Property Version As String
    ReadOnly Property VersionDate As DateTime
    ReadOnly Property SydadexSqlVersion As String
    ReadOnly Property DeviceGuid As String
    ReadOnly Property Arquitecture As String
    ReadOnly Property OSFullName As String
    ReadOnly Property UseHttpsRedirection As Boolean
    ReadOnly Property IsLogEnabled As Boolean
    ReadOnly Property LogDataBase As String
    ReadOnly Property LogDatabaseStatus As String
    ReadOnly Property LogsUrl As Uri
    ReadOnly Property Bindings As IEnumerable(Of IBindingInfo)
End Interface
