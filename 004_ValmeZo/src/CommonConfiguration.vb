' Holds the shared application settings and applies side effects when some of them change. The
' settings cover connections, servers, interface language, cube locations and environment. Setting
' Language reapplies the thread UI culture, and setting Environment rebuilds the global
' credentials provider. Save persists the object, then runs Init (credentials, then proxy), then
' raises ConfigurationChanged, so listeners see settings that are already applied. AddConnection
' attaches a data source and saves at once.
Imports System.IO
Imports System.Net
Imports Sydadex.Sql

Public Class CommonConfiguration
    Implements ICommonConfiguration

    ''' <summary>
    ''' Shared, so subscribers hear about saves from any instance. The sender is the configuration
    ''' file object, not the instance that saved.
    ''' </summary>
    Public Shared Event ConfigurationChanged As EventHandler

    Public Property Connections As IEnumerable(Of IDataSource) Implements ICommonConfiguration.Connections
        Get
            ' The getter passes the stored value through EmptyIfNull, while the setter keeps
            ' whatever it is given.
            Return _Connections.EmptyIfNull
        End Get
        Set(value As IEnumerable(Of IDataSource))
            _Connections = value
        End Set
    End Property
    Private _Connections As IEnumerable(Of IDataSource)

    Public Property Servers As IEnumerable(Of RegisteredServer) Implements ICommonConfiguration.Servers
        Get
            ' Unlike Connections, this getter also applies SkipNulls to the stored sequence.
            Return _Servers.EmptyIfNull.SkipNulls
        End Get
        Set(value As IEnumerable(Of RegisteredServer))
            _Servers = value
        End Set
    End Property
    Private _Servers As IEnumerable(Of RegisteredServer)

    <Sydadex.Sql.DefaultValue(Languages.SystemLanguage)>
    Public Property Language() As Languages Implements ICommonConfiguration.Language
        Get
            Return _InterfaceLanguage
        End Get
        Set(ByVal Value As Languages)
            _InterfaceLanguage = Value
            ' Every assignment reapplies the UI culture through RefreshThreadLanguage, which reads
            ' CultureInfo, so the new language takes effect without a separate call.
            RefreshThreadLanguage()
        End Set
    End Property
    Private _InterfaceLanguage As Languages

    Public ReadOnly Property CultureInfo As System.Globalization.CultureInfo Implements ICommonConfiguration.CultureInfo
        Get
            ' SystemLanguage means follow the system culture; otherwise the culture comes from the
            ' language's code attribute.
            If Me.Language = Languages.SystemLanguage Then
                Return CurrentThread.SystemCulture
            Else
                Return Me.Language.CodeAttribute.ToCultureInfo
            End If
        End Get
    End Property


    Public Property DefaultCubeConnection() As DatasourceSqlServer Implements ICommonConfiguration.DefaultCubeConnection
        Get
            Return _DefaultCubeConnection
        End Get
        Set(ByVal Value As DatasourceSqlServer)
            _DefaultCubeConnection = Value
        End Set
    End Property
    Private _DefaultCubeConnection As DatasourceSqlServer

    Public Property LocalCubesFolder() As System.IO.DirectoryInfo Implements ICommonConfiguration.LocalCubesFolder
        Get
            Return _LocalCubesFolder
        End Get
        Set(ByVal Value As System.IO.DirectoryInfo)
            _LocalCubesFolder = Value
        End Set
    End Property
    Private _LocalCubesFolder As System.IO.DirectoryInfo


    Public Property Environment As IEngineContext Implements ICommonConfiguration.Environment
        Get
            Return _Environment
        End Get
        Set(ByVal Value As IEngineContext)
            _Environment = Value
            ' Credentials are rebuilt on every assignment, including assigning Nothing, which
            ' leaves no credentials to collect.
            SetNetworkCredentials()
        End Set
    End Property
    Private _Environment As IEngineContext

    Public Property AutoUpdate As Boolean = True Implements ICommonConfiguration.AutoUpdate

#Region "ToFile"

    Public Sub Save() Implements ICommonConfiguration.Save
        ' Order matters: the object is persisted first, then Init reapplies credentials and proxy,
        ' and only then are listeners notified.
        Files.CommonConfiguration.SaveObject(Of ICommonConfiguration)(Me)
        Me.Init()
        RaiseEvent ConfigurationChanged(Files.CommonConfiguration, EventArgs.Empty)
    End Sub

    Public Sub Init() Implements ICommonConfiguration.Init
        SetNetworkCredentials()
        NetworkProxy.ConfigureProxy()
    End Sub

    ''' <summary>
    ''' Builds a host-keyed dictionary from scratch on every call and replaces the global provider
    ''' with it. Credentials removed from the environment therefore disappear from the provider too.
    ''' </summary>
    Public Sub SetNetworkCredentials() Implements ICommonConfiguration.SetNetworkCredentials
        Dim credPro As New StringDictionary(Of NetworkCredential)
        For Each hnc In (Environment?.NetworkCredentials).EmptyIfNull.SkipNulls
            Dim host As String = hnc?.Host?.Host
            ' Entries without a host or a username are skipped rather than stored.
            If host.IsNotNullOrEmpty AndAlso hnc.Username.IsNotNullOrEmpty Then
                credPro.Add(host, New NetworkCredential(hnc.Username, hnc.Password))
            End If
        Next
        Globals.CredentialsProvider = credPro.NullIfEmpty
    End Sub

    Public Sub AddConnection(ds As IDataSource) Implements ICommonConfiguration.AddConnection
        ' Each added connection is saved immediately, which also reruns Init and raises
        ' ConfigurationChanged.
        Me.Connections = Me.Connections.Attach(ds)
        Me.Save()
    End Sub

    Public Sub RefreshThreadLanguage() Implements ICommonConfiguration.RefreshThreadLanguage
        CurrentThread.CurrentUICulture = CultureInfo
    End Sub

#End Region

End Class
