' Pairs a catalog with the file location it came from and keeps the raw text last read, so a later
' read can be compared with it. The location-only constructor reads and deserializes the text at
' once. A failure goes to HandleErrors, which first lets an extension handle it; if that also
' fails, it raises the shared event and retries the load if a handler changed Location.
' ReloadCatalogIfNeeded rereads the text and, only when it differs, registers ReloadCatalog with
' SessionInformation. That reload deserializes the stored text again but keeps the connection
' mode, custom connection and selected language.
Imports ValmeZo
Imports Sydadex.Sql

Public Class CatalogWithLocation

  Public Property Catalog() As Common.ICommonCatalog

  Public Property Location() As Common.IReadableFileLocation

  Public ReadOnly Property CatalogGuid() As String
    Get
      ' The null-conditional returns Nothing while no catalog is loaded, whereas the other
      ' catalog-backed properties dereference Catalog directly.
      Return Catalog?.Guid
    End Get
  End Property

  Public ReadOnly Property CurrentDataSource() As Sql.IDataSource
    Get
      Return Catalog.ActiveDataSource
    End Get
  End Property

  Public ReadOnly Property IsDataSourceSydadexServer() As Boolean
    Get
      Return Catalog.UsesServerEndPoints
    End Get
  End Property

  Public Sub New(ByVal catalog As Common.ICommonCatalog, ByVal catLocation As Common.IReadableFileLocation)
    Me.Catalog = catalog
    Me.Location = catLocation
  End Sub

  Public Sub New(ByVal location As Common.IReadableFileLocation)
    Me.Location = location
    LoadCatalogHandlingErrors(True)
  End Sub

  Public Shared Event ImposibleAccederCatalogo(ByVal cl As CatalogWithLocation, ByVal eventMessage As String)

  Private CatalogString As String

  Private Sub ReadCatalogString()
    CatalogString = Location.ReadAllText()
  End Sub

  ''' <summary>
  ''' With read False, the text already in CatalogString is deserialized; ReloadCatalog relies on
  ''' this after ReloadCatalogIfNeeded has stored the new text.
  ''' </summary>
  Private Sub LoadCatalogHandlingErrors(ByVal read As Boolean)
    Try
      If read Then ReadCatalogString()
      Catalog = CatalogString.SydadexDeserialize(Of Common.ICommonCatalog)()
    Catch ex As Exception
      HandleErrors(ex)
    End Try
  End Sub

  Private Sub HandleErrors(ByVal exception As Exception)
    Try
      exception.HandleReadCatalogErrors(Location)
    Catch ex As Exception
      ' Location is captured before the event so that a handler which assigns a new Location can
      ' be detected.
      Dim oldLocation As Common.IReadableFileLocation = Location
      RaiseEvent ImposibleAccederCatalogo(Me, ex.Message)
      ' If no handler moved Location, the error is rethrown; otherwise loading starts over from
      ' the new location, which can pass through here again on further failures.
      If oldLocation.IsSameLocation(Location) Then Throw ex
      LoadCatalogHandlingErrors(True)
    End Try
  End Sub

  Private Sub ReloadCatalog()
    ' These settings are captured first because deserializing replaces Catalog with a new object
    ' that would not carry them.
    Dim oldConnectionMode As Common.ConnectionMode = Catalog.ConnectionMode
    Dim oldCustomConnection As Sql.IDataSource = Catalog.CustomConnection
    Dim oldLanguage As Common.Languages = Catalog.GetSelectedLanguage
    Dim oldCatalog As Common.ICommonCatalog = Catalog
    ' If the new text fails to load, the previous catalog object is kept, and the saved settings
    ' are reapplied in either case.
    Try
      LoadCatalogHandlingErrors(False)
    Catch ex As Exception
      'No pasaba nada
      Catalog = oldCatalog
    End Try
    Catalog.ConnectionMode = oldConnectionMode
    Catalog.CustomConnection = oldCustomConnection
    Catalog.SetSelectedLanguage(oldLanguage)
  End Sub

  Public Sub ReloadCatalogIfNeeded()
    ' The old text and catalog are saved so that a failed read leaves both unchanged.
    Dim oldString As String = CatalogString
    Dim oldCatalog As Common.ICommonCatalog = Catalog
    Try
      ReadCatalogString()
      ' Change is detected by plain string comparison, and the reload is handed to
      ' SessionInformation under a key instead of being run here.
      If oldString <> CatalogString Then Sydadex.Sql.SessionInformation.Add("Recargar catálogo", Sub() ReloadCatalog())
    Catch ex As Exception
      'No pasa nada
      Me.Catalog = oldCatalog
      CatalogString = oldString
    End Try
  End Sub

  Public Function ExecuteSelect(ByVal sydadexSql As String) As DataTable
    Return Catalog.ExecuteSelect(sydadexSql)
  End Function

End Class
