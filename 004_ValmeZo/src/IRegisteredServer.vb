''' <summary>
''' Describes a server registered with the program, reached through a drive, a directory location or
''' a Uri with credentials, and holds its catalog and report definitions. Catalogs and reports each
''' keep their own display mode and last update time, and each has a get-only
''' NeedCatalogsToBeUpdated or NeedReportsToBeUpdated flag. Refreshing comes per kind, for both
''' kinds, or by RegisteredServerItemKind, with a saving variant and an awaitable Task form of it.
''' GetFiles, ContainsCatalog and ContainsReport query the items it holds, and Updated is declared
''' for listeners.
''' </summary>
Public Interface IRegisteredServer
    Property Drive As IDrive
    Property DirectoryLocation As IDirectoryLocation
    Property ServerUri As Uri
    Property Credentials As IDriveCredentials
    Property DisplayModeCatalogs As ServerFilesDisplayMode
    Property DisplayModeReports As ServerFilesDisplayMode
    Property LastTimeCatalogsUpdated As Date?
    Property LastTimeReportsUpdated As Date?
    ReadOnly Property NeedCatalogsToBeUpdated As Boolean
    ReadOnly Property NeedReportsToBeUpdated As Boolean
    ReadOnly Property Icon16 As ValmeZo.Images16
    ReadOnly Property Icon32 As ValmeZo.Images32
    Property Icon As IImageBytes
    Property RegisteredServerType As ValmeZo.RegisteredServerType
    ReadOnly Property IsSydadexServer As Boolean
    ReadOnly Property AllowFilePublication As Boolean
    Property Name As String
    Property Catalogs As CatalogDefinition
    Property Reports As ReportDefinition
    Property IsDemo As Boolean
    Event Updated As EventHandler
    Sub RefreshCatalogsDefinitions()
    Sub RefreshReportsDefinitions()
    Sub RefreshCatalogsAndReports()
    Sub RefreshServerItems(itemKind As Common.RegisteredServerItemKind)
    Sub RefreshServerItemsAndSave(itemKind As Common.RegisteredServerItemKind)
    Function RefreshServerItemsAndSaveAsync(itemKind As Common.RegisteredServerItemKind) As Task
    Function GetFiles() As IEnumerable(Of IFileLocation)
    Function ContainsCatalog(def As ICatalogDefinition) As Boolean
    Function ContainsReport(def As IReportDefinition) As Boolean
End Interface
