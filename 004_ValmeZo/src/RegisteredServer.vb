' Represents one saved server entry that is either a Sydadex server reached through ServerUri or a
' directory location, with the kind worked out from whether DirectoryLocation is set. The refresh
' methods load catalog and report definitions, either by deserializing them from the URLs the
' server describes or by building them from the location. They then stamp the update time and
' raise Updated. The async variant refreshes a serialized copy on a worker thread and copies the
' result back before saving the configuration. Initialize runs after loading to turn a stored
' server location into the URI form and to pass stored credentials to the location's drive.
Imports Sydadex.Sql

Public Class RegisteredServer
    Implements IRegisteredServer, Sydadex.Sql.IInitialize

    Public Property Drive As IDrive Implements IRegisteredServer.Drive
        Get
            Return Nothing
        End Get
        Set(value As IDrive)
            ' Only the setter has an effect: assigning a drive replaces DirectoryLocation with the
            ' location the drive creates for an empty path, and assigning Nothing clears it, which
            ' turns the entry into the Server kind.
            DirectoryLocation = If(value IsNot Nothing, value.CreateDirectoryLocation(String.Empty), Nothing)
        End Set
    End Property

    ''' <summary>
    ''' Persisted as JSON under the "LOCATION" key; whether it is set is what makes
    ''' RegisteredServerType report Location.
    ''' </summary>
    <Sydadex.Sql.SDL("LOCATION", Sydadex.Sql.SerializationModes.JSON)> Public Property DirectoryLocation As IDirectoryLocation Implements IRegisteredServer.DirectoryLocation

    <Sydadex.Sql.SDL("URL", Sydadex.Sql.SerializationModes.Direct)> Public Property ServerUri As Uri Implements IRegisteredServer.ServerUri

    Public Property Credentials As IDriveCredentials Implements IRegisteredServer.Credentials

    Public Property DisplayModeCatalogs As ServerFilesDisplayMode  Implements IRegisteredServer.DisplayModeCatalogs
    Public Property DisplayModeReports As ServerFilesDisplayMode Implements IRegisteredServer.DisplayModeReports

    Public Property LastTimeCatalogsUpdated As Date? Implements IRegisteredServer.LastTimeCatalogsUpdated 
    Public Property LastTimeReportsUpdated As Date? Implements IRegisteredServer.LastTimeReportsUpdated 
    Public ReadOnly Property NeedCatalogsToBeUpdated As Boolean Implements IRegisteredServer.NeedCatalogsToBeUpdated
        Get
            ' True when catalogs were never loaded or more than 7 days have elapsed since the last
            ' load; for example 8.2 days gives True, while exactly 7.0 days gives False.
            Return If(LastTimeCatalogsUpdated Is Nothing, True, LastTimeCatalogsUpdated.Value.ElapsedTimeSpan.TotalDays > 7)
        End Get
    End Property

    Public ReadOnly Property NeedReportsToBeUpdated As Boolean Implements IRegisteredServer.NeedReportsToBeUpdated
        Get
            Return If(LastTimeReportsUpdated Is Nothing, True, LastTimeReportsUpdated.Value.ElapsedTimeSpan.TotalDays > 7)
        End Get
    End Property

    ''' <summary>
    ''' Not part of the interface; defaults to True, and Initialize copies it to the drive together
    ''' with Credentials.
    ''' </summary>
    Public Property UseDefaultCredentials As Boolean = True

    Public ReadOnly Property Icon16 As ValmeZo.Images16 Implements IRegisteredServer.Icon16
        Get
            ' The demo icon takes precedence over the kind; when the entry is neither demo nor
            ' server, DirectoryLocation is set because the kind is derived from it, so its own
            ' icon can be read.
            Return If(IsDemo, ValmeZo.Images16.ServerUnknown,
                If(IsSydadexServer, ValmeZo.Images16.Server,
                DirectoryLocation.Icon16))
        End Get
    End Property

    Public ReadOnly Property Icon32 As ValmeZo.Images32 Implements IRegisteredServer.Icon32
        Get
            Return If(IsDemo, ValmeZo.Images32.ServerUnknown,
                If(IsSydadexServer, ValmeZo.Images32.Server,
                   DirectoryLocation.Icon32))
        End Get
    End Property

    Public Property Icon As IImageBytes Implements IRegisteredServer.Icon

    ''' <summary>
    ''' Computed rather than stored: the getter looks only at DirectoryLocation, and the setter
    ''' clears the opposite member, so setting Location drops ServerUri and setting Server drops
    ''' DirectoryLocation.
    ''' </summary>
    <Sydadex.Sql.SDL("REGISTERED SERVER TYPE")> Public Property RegisteredServerType As ValmeZo.RegisteredServerType  Implements IRegisteredServer.RegisteredServerType
        Get
            Return If(DirectoryLocation IsNot Nothing, ValmeZo.RegisteredServerType.Location, ValmeZo.RegisteredServerType.Server)
        End Get
        Set(value As ValmeZo.RegisteredServerType)
            If value = RegisteredServerType.Location Then
                ServerUri = Nothing
            Else
                DirectoryLocation = Nothing
            End If
        End Set
    End Property

    Public ReadOnly Property IsSydadexServer As Boolean Implements IRegisteredServer.IsSydadexServer
        Get
            Return RegisteredServerType = RegisteredServerType.Server
        End Get
    End Property

    Public ReadOnly Property AllowFilePublication As Boolean Implements IRegisteredServer.AllowFilePublication
        Get
            ' The IsSydadexServer check comes first so DirectoryLocation is read only when it is
            ' set; publication is allowed only for Amazon or GitHub locations.
            Return Not IsSydadexServer AndAlso (DirectoryLocation.IsAmazon OrElse DirectoryLocation.IsGitHub)
        End Get
    End Property

    Public Property Name As String Implements IRegisteredServer.Name
    Public Property Catalogs As CatalogDefinition Implements IRegisteredServer.Catalogs
    Public Property Reports As ReportDefinition Implements IRegisteredServer.Reports

    Public Property IsDemo As Boolean Implements IRegisteredServer.IsDemo

#Region "Update"
    Public Event Updated As EventHandler Implements IRegisteredServer.Updated
    Public Sub RaiseUpdated()
        RaiseEvent Updated(Me, EventArgs.Empty)
    End Sub
#End Region
#Region "Reload"

    ''' <summary>
    ''' Sydadex servers go through the remote path; otherwise a new definition is built from the
    ''' location itself with its name left empty, the timestamp is reset and subscribers are
    ''' notified.
    ''' </summary>
    Public Sub RefreshCatalogsDefinitions() Implements IRegisteredServer.RefreshCatalogsDefinitions
        If IsSydadexServer Then
            RefreshSydadexServerItems(Common.RegisteredServerItemKind.Catalog)
        Else
            Catalogs = New catalogDefinition(DirectoryLocation) With {.Name = Nothing}
            LastTimeCatalogsUpdated = Date.Now
            RaiseUpdated()
        End If
    End Sub

    Public Sub RefreshReportsDefinitions() Implements IRegisteredServer.RefreshReportsDefinitions
        If IsSydadexServer Then
            RefreshSydadexServerItems(Common.RegisteredServerItemKind.Report)
        Else
            Reports = New ReportDefinition(DirectoryLocation) With {.Name = Nothing}
            LastTimeReportsUpdated = Date.Now
            RaiseUpdated()
        End If
    End Sub

    ''' <summary>
    ''' Resolves the server URI into a request describing the server; if that yields Nothing,
    ''' nothing changes and no Updated event is raised. A name supplied by the server overwrites the
    ''' local Name, and only the requested kind is downloaded and time-stamped.
    ''' </summary>
    Private Sub RefreshSydadexServerItems(itemKind As Common.RegisteredServerItemKind)
        Dim request = ServerUri.SydadexServerDeUri(True)
        If request IsNot Nothing Then
            If request.Name IsNot Nothing Then Name = request.Name
            If itemKind = Common.RegisteredServerItemKind.Catalog Then
                Catalogs = request.CatalogsUrl.SydadexDeserialize(Of CatalogDefinition)
                LastTimeCatalogsUpdated = Date.Now
            Else
                Reports = request.ReportsUrl.SydadexDeserialize(Of ReportDefinition)
                LastTimeReportsUpdated = Date.Now
            End If
            RaiseUpdated()
        End If
    End Sub

    Public Sub RefreshCatalogsAndReports() Implements IRegisteredServer.RefreshCatalogsAndReports
        RefreshCatalogsDefinitions()
        RefreshReportsDefinitions()
    End Sub

    Public Sub RefreshServerItems(itemKind As Common.RegisteredServerItemKind) Implements IRegisteredServer.RefreshServerItems
        If itemKind = Common.RegisteredServerItemKind.Catalog Then
            RefreshCatalogsDefinitions()
        Else
            RefreshReportsDefinitions()
        End If
    End Sub

    Public Sub RefreshServerItemsAndSave(itemKind As Common.RegisteredServerItemKind) Implements IRegisteredServer.RefreshServerItemsAndSave
        RefreshServerItems(itemKind)
        Config.Common.Save()
    End Sub

    ''' <summary>
    ''' Round-trips this object through serialization to get an independent copy, refreshes that
    ''' copy on a thread-pool thread, then deserializes the copy's state back into this instance, so
    ''' this object changes only after the await. Updated is raised here because the copy's own
    ''' event reaches the copy's handlers, not the ones attached to this instance.
    ''' </summary>
    Public Async Function RefreshServerItemsAndSaveAsync(itemKind As Common.RegisteredServerItemKind) As Task Implements IRegisteredServer.RefreshServerItemsAndSaveAsync
        Dim clone = Me.SydadexSerialize.SydadexDeserialize(Of Common.RegisteredServer)
        Await Task.Run(Sub() clone.RefreshServerItems(itemKind))
        clone.SydadexSerialize.SydadexDeserializeInto(Me, Nothing)
        RaiseUpdated()
        Config.Common.Save()
    End Function

#End Region

    Public Function GetFiles() As IEnumerable(Of IFileLocation) Implements IRegisteredServer.GetFiles
        Return DirectoryLocation.GetFilesAllDirectories
    End Function

    ''' <summary>
    ''' Builds a demo entry pointing at the demo server URI; the refresh may replace the "DEMO" name
    ''' with the one the server reports. Any exception while constructing returns Nothing instead of
    ''' a server.
    ''' </summary>
    Public Shared Function DemoServer() As Common.RegisteredServer
        Try
            Dim server = New Common.RegisteredServer With {.IsDemo = True, .ServerUri = SydadexServerAnalysisInfo.DemoServerUri}
            server.Name = "DEMO"
            Sydadex.Sql.CoreModule.Try(Sub() server.RefreshCatalogsAndReports())
            Return server
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs after deserialization: a stored location that is a Sydadex server location is converted
    ''' into ServerUri form, with the URI read before the location is cleared. Credentials are then
    ''' pushed to the location's drive only when both exist.
    ''' </summary>
    Public Sub Initialize() Implements Sydadex.Sql.IInitialize.Initialize
        If TypeOf DirectoryLocation Is SydadexServerDirectoryLocation Then
            ServerUri = DirectoryLocation.Cast(Of SydadexServerDirectoryLocation).ServerUri
            ' Setting the kind to Server already clears DirectoryLocation through the setter, so
            ' the next line repeats that step.
            RegisteredServerType = RegisteredServerType.Server
            DirectoryLocation = Nothing
        End If
        If Credentials IsNot Nothing AndAlso DirectoryLocation IsNot Nothing Then
            DirectoryLocation.Drive.Credentials = Credentials
            DirectoryLocation.Drive.UseDefaultCredentials = UseDefaultCredentials
        End If
    End Sub

    Public Function ContainsCatalog(def As ICatalogDefinition) As Boolean Implements IRegisteredServer.ContainsCatalog
        ' The null-conditional makes a missing Catalogs yield False, and EmptyIfNull covers a
        ' missing list; catalogs are matched by comparing Localizator values only.
        Return Catalogs?.AllCatalogs.EmptyIfNull.Where(Function(c) c.Localizator = def.Localizator).FirstOrDefault IsNot Nothing
    End Function

    Public Function ContainsReport(def As IReportDefinition) As Boolean Implements IRegisteredServer.ContainsReport
        Return Reports?.AllReports.EmptyIfNull.Where(Function(c) c.Localizator = def.Localizator).FirstOrDefault IsNot Nothing
    End Function
End Class
