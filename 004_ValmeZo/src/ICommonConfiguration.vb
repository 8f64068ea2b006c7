' Program-wide configuration contract covering data source connections, registered servers, cube
' defaults, environment and language, with Save and Init for persistence. CultureInfo is marked
' NoSerialize. ObsoleteName records Language's former name, InterfaceLanguage.
Imports Sydadex.Sql

Public Interface ICommonConfiguration

    ''' <summary>
    ''' Lista de conexiones Sql
    ''' </summary>
    Property Connections As IEnumerable(Of IDataSource)


    Property Servers As IEnumerable(Of RegisteredServer)

    Property DefaultCubeConnection As DatasourceSqlServer

    Property LocalCubesFolder As IO.DirectoryInfo

    Property Environment As IEngineContext

    <ObsoleteName("InterfaceLanguage")>
    Property Language As Languages

    Property AutoUpdate As Boolean



    <NoSerialize> ReadOnly Property CultureInfo As System.Globalization.CultureInfo
    Sub Save()
    Sub Init()
    Sub SetNetworkCredentials()
    Sub AddConnection(ds As IDataSource)
    Sub RefreshThreadLanguage()
End Interface
