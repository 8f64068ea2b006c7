''' <summary>
''' Exposes a read-only snapshot of a running server: identity, versions, platform, HTTPS and log
''' settings, and its bindings. Compared with IServerConfiguration, it gives the log database and
''' its status as strings, bindings as IBindingInfo, and StartupTime as text rather than a Date.
''' </summary>
<Sydadex.Sql.SDL("SERVER CONFIGURATION")>
Public Interface IServerInfo


    ReadOnly Property BaseUri As Uri
    ReadOnly Property StartupTime As String
    ReadOnly Property User As AuthenticatedUser
    ReadOnly Property ComputerName As String
    ReadOnly Property Version As String
    ReadOnly Property VersionDate As Date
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
