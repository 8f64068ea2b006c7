' Models a dashboard document: a tree of reports and folders, the catalog they query (taken from a
' Cube or read from a catalog location), dashboard parameters and user business items, with
' opening, saving and closing. Opening deserializes the document, sets its Location and forces
' initialization. Initialization loads the raw catalog into _LoadedCatalog and then builds
' _FinalCatalog from it, which is what Catalogo returns. Reports are initialized only once a final
' catalog exists; until then they only get their parent. CatalogString and IsNewCatalogString let
' a catalog text read by RecargarCatalogoSiDebe be reused by the next LoadCatalog instead of being
' read twice.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

<ValmeZo.Image(Common.Images16.Pieces)>
<SDL("DASHBOARD")>
Public Class Dashboard
    Implements ISaveableAs, IInitialize, IDashboard, IContainer(Of IReportBase), IParameterDependent, INotifyPropertyChanged


#Region "Properties"
    ''' <summary>
    ''' Shared value returned by FileExtension, so every dashboard reports the same extension.
    ''' </summary>
    Public Shared ReadOnly Extension As FileExtensions = FileExtensions.rep

    Public ReadOnly Property FileExtension As FileExtensions Implements ISaveableAs.FileExtension
        Get
            Return Extension
        End Get
    End Property

    ''' <summary>
    ''' Each new instance starts with its own value from Maths.CreateGuid(8); RenewGuid replaces it
    ''' the same way.
    ''' </summary>
    Property [Guid] As String = Maths.CreateGuid(8) Implements ICommonDashboard.Guid, IDocumentableTreeItem.Guid

    Property IsReadOnly As Boolean Implements ICommonDashboard.IsReadOnly

    Property FontProperties As IFontProperties

    Private _AdmiteDataInput As Boolean
    Public Property AllowDataInput As Boolean
        Get
            Return _AdmiteDataInput
        End Get
        Set(value As Boolean)
            _AdmiteDataInput = value
        End Set
    End Property

    Public Property Documentation As String

    Public Property UrlDocumentation As String Implements IDocumentableTreeItem.UrlDocumentation

    Property DefaultChartPalete As ChartPalette = ChartPalette.Office

#Region "Catalogo"
    Private _CatalogLocation As IFileLocation
    ''' <summary>
    ''' Reloads only when a catalog has already been loaded and the serialized form of the new
    ''' location differs from the old one; before the first load the new location is simply picked
    ''' up by the lazy load in Catalogo.
    ''' </summary>
    Public Property CatalogLocation As IFileLocation
        Get
            Return _CatalogLocation
        End Get
        Set(ByVal value As IFileLocation)

            Dim changes As Boolean = False
            If _LoadedCatalog IsNot Nothing Then

                ' When value is Nothing the whole null-conditional chain yields Nothing, the If is
                ' not taken, and clearing the location does not reload.
                If Not value?.SydadexSerialize.IsEqual(_CatalogLocation?.SydadexSerialize) Then
                    changes = True
                End If
            End If

            _CatalogLocation = value

            If changes Then
                Me.RecargarCatalogo()
            End If

        End Set
    End Property

    Private _CatalogGuid As String
    ''' <summary>
    ''' Once a catalog is loaded the value comes from the catalog itself and the stored field is
    ''' ignored; the field only answers before loading, such as right after deserialization.
    ''' </summary>
    Public Property CatalogGuid As String
        Get
            If _LoadedCatalog IsNot Nothing Then
                Return Catalogo?.Guid
            Else
                Return _CatalogGuid
            End If

        End Get
        Set(ByVal value As String)
            _CatalogGuid = value
        End Set
    End Property


    Property Cube As Cube


#End Region

    ''' <summary>
    ''' Derived from the file name of Location, without extension and passed through
    ''' QuitarNomenclaturaDeOrden; a dashboard with no location is named with the NewDocument
    ''' literal. The setter discards its value, and changes are announced from the Location setter
    ''' instead.
    ''' </summary>
    Public Property Nombre As String Implements IDashboard.Name
        Get

            If Location IsNot Nothing Then
                Return Location.FileNameWithoutExtension.QuitarNomenclaturaDeOrden
            Else
                Return Common.Language.Literals.NewDocument
            End If
        End Get
        Set(ByVal value As String)
        End Set
    End Property

#Region "Location"

    Public Event LocationChanged As EventHandler Implements ISaveableAs.LocationChanged

    <NoSerialize> Public Property Location As IFileLocation
        Get
            Return _Location
        End Get
        Set(value As IFileLocation)
            ' The notification and the event run on every assignment, even when the same location
            ' is assigned again.
            _Location = value
            Me.OnFileChanged()
            RaiseEvent LocationChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Private _Location As IFileLocation

    <NoSerialize> Public Property SaveLocation As IFileLocation Implements ISaveableAs.SaveLocation, ISaveable.SaveLocation
        Get
            Return Location
        End Get
        Set(value As IFileLocation)
            Location = value
        End Set
    End Property

    Public ReadOnly Property DefaultFileName As String Implements ISaveableAs.DefaultFileName
        Get
            Return Nombre
        End Get
    End Property

    Private _ReportDefinition As ReportDefinition

    ''' <summary>
    ''' The definition of the dashboard's file, with the server it is saved to when it came from
    ''' one; setting it moves the dashboard to its location.
    ''' </summary>
    <NoSerialize> Public Property ReportDefinition As ReportDefinition
        Get
            ' The cached definition is rebuilt whenever the dashboard has moved, compared by
            ' reference, so it never points at a stale location.
            If _ReportDefinition Is Nothing OrElse _ReportDefinition.Location IsNot Location Then _ReportDefinition = Location?.ToReportDefinition
            Return _ReportDefinition
        End Get
        Set(value As ReportDefinition)
            ' The field is set before Location, so the following getter sees the same location
            ' object and keeps this definition instead of rebuilding one.
            _ReportDefinition = value
            Location = TryCast(value?.Location, IFileLocation)
        End Set
    End Property

    <NoSerialize> Public ReadOnly Property CatalogDefinition As CatalogDefinition
        Get
            If CatalogLocation Is Nothing Then Return Nothing
            ' A new definition is built on each read; there is none while no catalog location is
            ' set.
            Return New CatalogDefinition(CatalogLocation)
        End Get
    End Property

    ''' <summary>
    ''' A new identity, for a copy saved as another document.
    ''' </summary>
    Public Sub RenewGuid()
        Guid = Maths.CreateGuid(8)
    End Sub

    ''' <summary>
    ''' True when the dashboard may close: unchanged, read-only, or saved (or its changes dropped)
    ''' at the user's answer.
    ''' </summary>
    Public Function PermisoParaCerrar() As Boolean
        ' Read-only or unmodified dashboards close without asking.
        If IsReadOnly OrElse Not Me.HasBeenModified Then Return True
        ' Yes saves and allows closing only if the save succeeds; No drops the changes; any other
        ' answer (cancel) keeps the dashboard open.
        Select Case UserInteraction.PreguntaCancelable(String.Format(Literals.AskSaveChangesOfParameterBetweenQuotes, Nombre))
            Case QuestionResult.Yes
                Return UserInteraction.TryHandlingErrorMessages(Function() Me.Save())
            Case QuestionResult.No
                Return True
            Case Else
                Return False
        End Select
    End Function

#End Region

    ''' <summary>
    ''' Top level of the report tree; folders hold further reports and folders below it.
    ''' </summary>
    Property Reports As IEnumerable(Of IReportBase) Implements IContainer(Of IReportBase).Items

    ''' <summary>
    ''' The dashboard is the root of its reports and folders.
    ''' </summary>
    <NoSerialize> Public ReadOnly Property Parent As IReportBase Implements IContainer(Of IReportBase).Parent
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Every report and folder, at any depth.
    ''' </summary>
    Public Function AllReportsBase() As IEnumerable(Of IReportBase)
        Return Reports.AllReportsBase
    End Function

    Private Property CommonReports As IEnumerable(Of ICommonReport) Implements ICommonDashboard.CommonReports
        Get
            ' The setter discards its value; common reports are always the actual reports of the
            ' tree.
            Return Me.ActualReports
        End Get
        Set(ByVal value As IEnumerable(Of ICommonReport))
        End Set
    End Property

    Public ReadOnly Property ActualReports As IEnumerable(Of Report) Implements IDashboard.Reports
        Get
            ' Only Report items from anywhere in the tree, leaving folders out.
            Return Me.Reports.ActualReports
        End Get
    End Property

    ''' <summary>
    ''' Folder item with a fixed Guid holding the user business items; UserBusinessItems reads and
    ''' writes through it.
    ''' </summary>
    Property UserBusinessItemsContainer As UserBusinessItem = New UserBusinessItem() With {.Name = Literals.UserItems,
                                                                                           .Guid = "UserBusinessItemsFolder"}


    ''' <summary>
    ''' Numbers the new report from NumReports but does not add it to the tree. After loading a
    ''' dashboard with 3 reports NumReports is 3, so the next report is named with 4.
    ''' </summary>
    Public Function CreateReport() As Report

        NumReports += 1
        Dim report As New Report(Me)
        report.Name = String.Format(Literals.ReportParameter, NumReports)

        Return report
    End Function

    Public Function NewReport() As Report
        Dim report As Report = CreateReport()
        ' Reports is replaced by a new sequence rather than changed in place; EmptyIfNull covers a
        ' dashboard that has no reports yet.
        Me.Reports = Me.Reports.EmptyIfNull.Concat({report})
        Return report
    End Function


    Private Sub NotificarNombreCambiado()
        NotifyPropertyChanged(NameOf(Nombre))
    End Sub

    Protected Sub OnFileChanged()
        Me.NotificarNombreCambiado()
    End Sub

    ''' <summary>
    ''' Counter for default report names; InitializeChildren resets it to the number of loaded
    ''' reports.
    ''' </summary>
    Dim NumReports As Integer = 0
#End Region

#Region "Constructors"

    Public Sub New()
    End Sub

    Public Sub New(ByVal catalog As IFileLocation)
        Me.New()
        ' No catalog is loaded yet, so this assignment never reloads; loading happens later on
        ' first access to Catalogo or on initialization.
        CatalogLocation = catalog
    End Sub

    Public Sub New(ByVal catalogo As IO.FileInfo)
        Me.New(catalogo.ToFileLocation)
    End Sub

    Public Sub New(ByVal catalogo As Uri)
        Me.New(catalogo.ToUriLocation)
    End Sub

    ''' <summary>
    ''' A cube takes precedence over any catalog location when LoadCatalog builds the catalog.
    ''' </summary>
    Public Sub New(ByVal cube As Cube)
        Me.New()
        Me.Cube = cube
    End Sub

    Public Sub New(ByVal catalog As CatalogDefinition)
        Me.New(CType(catalog.Location, IFileLocation))
    End Sub

#End Region

#Region "Catalog loading"

    ''' <summary>
    ''' Raw catalog as deserialized from the catalog text, wrapped from Cube, or assigned through
    ''' Catalogo; RefreshFinalCatalog turns it into _FinalCatalog.
    ''' </summary>
    Private _LoadedCatalog As ICommonCatalog

    ''' <summary>
    ''' Catalog handed out by Catalogo; Nothing means it still has to be loaded or could not be
    ''' loaded.
    ''' </summary>
    Private _FinalCatalog As ICommonCatalog

    Private CatalogString As String

    ''' <summary>
    ''' True while CatalogString holds text read by ReadCatalogString that LoadCatalog has not yet
    ''' used.
    ''' </summary>
    Private IsNewCatalogString As Boolean

    Private Sub ReadCatalogString()
        CatalogString = CatalogLocation.ReadAllText
        IsNewCatalogString = True
    End Sub

    ''' <summary>
    ''' Builds the raw catalog from the cube, or from the catalog text, reusing text already read
    ''' when IsNewCatalogString is set. When loading fails, _LoadedCatalog stays Nothing and
    ''' _FinalCatalog keeps its previous value, because the refresh in Finally is skipped.
    ''' </summary>
    Private Sub LoadCatalog()
        Try
            _LoadedCatalog = Nothing
            If Cube IsNot Nothing Then
                _LoadedCatalog = New CubeCatalog(Cube)
            ElseIf Not CatalogLocation.IsNullOrEmpty Then
                If Not IsNewCatalogString Then ReadCatalogString()
                _LoadedCatalog = CatalogString.SydadexDeserialize(Of ICommonCatalog)()
                IsNewCatalogString = False
            End If
        Catch ex As Exception
            ' The read error is handed to HandleReadCatalogErrors together with the location that
            ' failed.
            ex.HandleReadCatalogErrors(CatalogLocation)
        Finally
            If _LoadedCatalog IsNot Nothing Then
                RefreshFinalCatalog()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Gives handlers of ImposibleAccederCatalogo the chance to change the catalog location. If the
    ''' location is unchanged afterwards the error is rethrown; otherwise the fresh-text flag is
    ''' cleared and loading is retried. A failed retry comes back here, so handlers are asked again
    ''' until one leaves the location as it is.
    ''' </summary>
    Private Sub HandleCatalogLoadingErrors(ByVal ex As Exception)
        RecargarCatalogoSiDebe()
        Dim previousLocation As IFileLocation = CatalogLocation
        RaiseEvent ImposibleAccederCatalogo(Me, ex.Message)
        If previousLocation.IsSameLocation(CatalogLocation) Then
            Throw ex
        End If
        IsNewCatalogString = False
        LoadCatalogHandlingErrors()
    End Sub

    Private Sub LoadCatalogHandlingErrors()
        Try
            LoadCatalog()
        Catch ex As Exception
            HandleCatalogLoadingErrors(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Wraps the dashboard and its raw catalog in a ReportCatalog and rebuilds the final catalog
    ''' from that wrapper's serialized text, with each step timed in SessionInformation.
    ''' _FinalCatalog must be set before the reports are updated and the connection settings are
    ''' pushed, because both rely on it.
    ''' </summary>
    Private Sub RefreshFinalCatalog()
        Dim sessionItem As SessionInformationItem = SessionInformation.Add("RefreshFinalCatalog")
        Dim catalog As New ReportCatalog(Me, _LoadedCatalog)
        Dim serialized As String = Nothing
        SessionInformation.Add("Serializing", Sub() serialized = catalog.SydadexSerialize)
        SessionInformation.Add("Deserializing", Sub() _FinalCatalog = serialized.SydadexDeserialize(Of ICommonCatalog)())
        ' Catalog parameters the dashboard does not have yet are added; existing dashboard
        ' parameters are kept.
        Parameters = Parameters.ConcatOnlyNews(_FinalCatalog?.Parameters)
        ActualReports.ForEach(Sub(report) report.UpdateCatalogOnChildren())
        UpdateDataSourceAlternativo()
        sessionItem.EndTime = DateTime.Now
    End Sub

    ''' <summary>
    ''' The getter loads lazily on first read and can raise ImposibleAccederCatalogo. The setter
    ''' compares against the final catalog, not the raw one, makes the value the raw catalog and
    ''' rebuilds; it also completes initialization that was waiting for a catalog.
    ''' </summary>
    <NoSerialize> Public Property Catalogo As ICommonCatalog
        Get
            If _FinalCatalog Is Nothing Then
                LoadCatalogHandlingErrors()
            End If
            Return _FinalCatalog
        End Get
        Set(value As ICommonCatalog)
            If value IsNot _FinalCatalog Then
                _LoadedCatalog = value
                RefreshFinalCatalog()
                If Not _IsInitialized Then
                    InitializeChildren()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' True when the catalog's text changed and the catalog was reloaded.
    ''' </summary>
    Public Function RecargarCatalogoSiDebe() As Boolean
        ' Rereads the catalog text and reloads only when it differs from the cached text; the
        ' first call always differs because the cache starts as Nothing. If the read or the reload
        ' fails, the previous catalog and text are restored and the fresh-text flag is cleared,
        ' and the result is False.
        Dim previousCatalog As ICommonCatalog = _FinalCatalog
        Dim previousString As String = CatalogString
        Dim recargado As Boolean = False
        Try
            ReadCatalogString()
            If previousString <> CatalogString Then
                ' The text just read is still flagged as fresh, so the reload reuses it instead of
                ' reading it again.
                SessionInformation.Add("Recargar catálogo", Sub() recargado = CBool(RecargarCatalogo()))
            End If
        Catch ex As Exception
            _FinalCatalog = previousCatalog
            CatalogString = previousString
            IsNewCatalogString = False
        End Try
        Return recargado
    End Function

    Public ReadOnly Property EsCatalogoRemoto As Boolean
        Get
            ' True for any location that is not a local FileLocation, including no location at
            ' all.
            Return TryCast(CatalogLocation, FileLocation) Is Nothing
        End Get
    End Property

    Friend Logs As List(Of LogQuery) = New List(Of LogQuery)

    Public ReadOnly Property QueriesEjecutadas As Integer
        Get
            ' Counts only logged queries that were actually executed.
            Return Logs.Where(Function(log) log.Ejecutado).Count
        End Get
    End Property

    Private _Cargando As Boolean
    Public Property Cargando As Boolean
        Get
            Return _Cargando
        End Get
        Private Set(value As Boolean)
            _Cargando = value
            NotifyPropertyChanged()
        End Set
    End Property

    ''' <summary>
    ''' The Finally block clears Cargando even when the select throws, so listeners never see it
    ''' left set.
    ''' </summary>
    Public Function ExecuteQuery(ByVal sydadexSql As String) As DataTable
        Cargando = True
        Try
            Return Catalogo.ExecuteSelect(sydadexSql)
        Finally
            Cargando = False
        End Try
    End Function

#End Region


    Private _ConnectionMode As ConnectionMode = ConnectionMode.Default

    Private _IsInitialized As Boolean

    ''' <summary>
    ''' Each change is pushed to the loaded catalog at once; otherwise it is applied when the
    ''' catalog is built.
    ''' </summary>
    Public Property ConnectionMode As ConnectionMode
        Get
            Return _ConnectionMode
        End Get
        Set(ByVal value As ConnectionMode)

            _ConnectionMode = value
            UpdateDataSourceAlternativo()

        End Set
    End Property


    ''' <summary>
    ''' Pushed to the catalog like ConnectionMode, through UpdateDataSourceAlternativo.
    ''' </summary>
    Public Property CustomConnection As IDataSource
        Get
            Return _CustomConnection
        End Get
        Set(ByVal value As IDataSource)
            _CustomConnection = value
            UpdateDataSourceAlternativo()
        End Set
    End Property

    Private _CustomConnection As IDataSource

#Region "General"

    Private _MostrarFiltrosGlobales As Boolean = True
    Public Property ShowGlobalPredicates As Boolean
        Get
            Return _MostrarFiltrosGlobales
        End Get
        Set(value As Boolean)
            _MostrarFiltrosGlobales = value
        End Set
    End Property

    Public Property ShowCatalog As Boolean = True

    Public Property ShowSheetsInReportExplorer As Boolean

#End Region

#Region "Catalogos"
    ''' <summary>
    ''' Reading Catalogo can trigger catalog loading; Nothing is returned when no catalog can be
    ''' had.
    ''' </summary>
    Public Function DataSourceActivo() As IDataSource
        Dim catalogo = Me.Catalogo
        If catalogo Is Nothing Then
            Return Nothing
        Else
            Return catalogo.ActiveDataSource()
        End If
    End Function

    Public ReadOnly Property Contenido As IEnumerable(Of ICommonBusinessItem)
        Get
            ' Reads Catalogo twice; the first read may load the catalog.
            If Me.Catalogo IsNot Nothing Then
                Return Me.Catalogo.Items
            Else
                Return Nothing
            End If
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Runs inside a timed SessionInformation step. Location is set before initialization so that
    ''' Nombre is available to the catalog error prompts, and ForceInitialization routes catalog
    ''' errors to HandleCatalogLoadingErrors; if the dashboard is already initialized it does
    ''' nothing more.
    ''' </summary>
    Public Shared Function Abrir(ByVal location As IFileLocation) As Dashboard
        Dim resultado As Dashboard = Nothing

        SessionInformation.Add("Documento abierto",
                               Sub()
                                   resultado = location.SydadexDeserialize(Of Dashboard)()
                                   resultado.Location = location
                                   resultado.ForceInitialization()
                               End Sub)

        Return resultado
    End Function

    ''' <summary>
    ''' Opens the dashboard of a definition, which it keeps to be saved back to the same place.
    ''' </summary>
    Public Shared Function Abrir(ByVal definition As ReportDefinition) As Dashboard
        Dim dashboard = Abrir(CType(definition.Location, IFileLocation))
        ' Assigning the definition sets Location again to the same location, so LocationChanged is
        ' raised a second time.
        dashboard.ReportDefinition = definition
        Return dashboard
    End Function

    Public Shared Async Function AbrirAsync(ByVal definition As ReportDefinition, ByVal token As Threading.CancellationToken) As Task(Of Dashboard)
        Dim dashboard = Await AbrirAsync(CType(definition.Location, IFileLocation), token)
        dashboard.ReportDefinition = definition
        Return dashboard
    End Function

    Public Shared Function Abrir(ByVal path As String) As Dashboard
        If path.IsUrl Then
            ' A URL is matched against the reports of every configured server by invariant
            ' address; a match is opened through that address, and anything else is opened as a
            ' file location.
            Dim report As ValmeZo.ReportDefinition = Common.Config.Common.Servers.SelectMany(Function(sr) sr.Reports.AllReports).Where(Function(sr) path.EsIgualA(sr?.InvariantAddress?.Localizator)).FirstOrDefault()
            If report IsNot Nothing Then
                Return Abrir(report.InvariantAddress())
            Else
                Return Abrir(path.ToFileLocation)
            End If
        Else
            Return Abrir(path.ToFileLocation)
        End If
    End Function

    ''' <summary>
    ''' Opens on a pool thread with the shared auto-execute flag off, so initialization does not
    ''' execute pending panels there; for a single report that is done after the await instead. The
    ''' flag is shared, so any dashboard initialized meanwhile also skips it, and the Finally
    ''' restores it even when opening fails.
    ''' </summary>
    Public Shared Async Function AbrirAsync(ByVal location As IFileLocation, ByVal token As Threading.CancellationToken) As Task(Of Dashboard)

        EjecutarAlInicializar = False
        Dim dashboard As Dashboard
        Try
            dashboard = Await Task.Run(Function() Abrir(location))
        Finally
            EjecutarAlInicializar = True
        End Try

        ' Cancellation is only checked once opening has finished; a cancelled open is turned into
        ' an exception and the opened dashboard is not returned.
        If token.IsCancellationRequested Then
            Throw New SydadexException(Literals.DashboardOpeningDiscarded)
        Else
            If dashboard.ActualReports.Count = 1 Then dashboard.ActualReports.Single().ExecutePendingPanels()

            Return dashboard
        End If

    End Function

    ''' <summary>
    ''' Ocurre cuando el dashboard no posee catalogo y este sea solicitado
    ''' </summary>
    Public Shared Event ImposibleAccederCatalogo(ByVal dashboard As Dashboard, ByVal mensajeError As String)

#Region "Initialization"

    Friend ReadOnly Property IsInitialized As Boolean
        Get
            Return _IsInitialized
        End Get
    End Property

    ''' <summary>
    ''' Runs without error handling: catalog load failures and a missing catalog are ignored here
    ''' instead of being reported.
    ''' </summary>
    Private Sub Initialize() Implements IInitialize.Initialize
        Me.InicializarDespuesDeAbrir(False)
    End Sub

    Private Sub ForceInitialization()
        ' Skipped once initialized, so opening never repeats the catalog load.
        If Not Me.IsInitialized Then Me.InicializarDespuesDeAbrir(True)
    End Sub

    Private Sub InicializarDespuesDeAbrir(ByVal handleCatalogErrors As Boolean)

        If Not _IsInitialized Then

            ' The cube is initialized before the catalog, which LoadCatalog may build from it.
            Me.Cube?.Initialize()

            Try
                Me.LoadCatalog()
            Catch ex As Exception
                ' Without handleCatalogErrors the failure is dropped and initialization goes on
                ' without a catalog.
                If handleCatalogErrors Then Me.HandleCatalogLoadingErrors(ex)
            End Try

            ' No catalog and no location to load one from: handlers are asked for a location, and
            ' the error is rethrown if they leave it unset.
            If _FinalCatalog Is Nothing AndAlso CatalogLocation.IsNullOrEmpty Then
                If handleCatalogErrors Then Me.HandleCatalogLoadingErrors(New SydadexException(Literals.ThisReportDoesNotHasCatalogSpecifyTheCatalogInOrderToUseTheReport))
            End If

            Me.InitializeChildren()
        End If

    End Sub

    ''' <summary>
    ''' Without a final catalog reports only get their parent and the dashboard stays uninitialized,
    ''' so a later Catalogo assignment completes it. With one, report numbering resumes from the
    ''' current count, reports are initialized, and a dashboard with exactly one report executes its
    ''' pending panels unless opening is asynchronous.
    ''' </summary>
    Private Sub InitializeChildren()

        If Not _IsInitialized Then

            If _FinalCatalog Is Nothing Then
                Me.Reports.SetParents(Me)
            Else
                Me.NumReports = Me.ActualReports.Count
                Me.Reports.Initialize(Me)
                _IsInitialized = True

                If EjecutarAlInicializar AndAlso Me.ActualReports.Count = 1 Then
                    Me.ActualReports.Single.ExecutePendingPanels()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Shared across all dashboards; cleared only while AbrirAsync opens a document.
    ''' </summary>
    Private Shared EjecutarAlInicializar As Boolean = True

#End Region

    ''' <summary>
    ''' CallerMemberName fills in the calling property, so the Cargando setter announces Cargando.
    ''' </summary>
    Private Sub NotifyPropertyChanged(<CallerMemberName()> Optional ByVal propertyName As String = Nothing)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

    Public Event CatalogUpdated As EventHandler

    ''' <summary>
    ''' Returns a boxed Boolean, True when reading Catalogo did not throw, even if no catalog came
    ''' out of it. The selected language is kept across the reload only when a previous catalog
    ''' existed. CatalogUpdated is raised whether or not the reload worked.
    ''' </summary>
    Public Function RecargarCatalogo() As Object
        Dim actualizado = False
        Dim prevCatalogo = _FinalCatalog
        Dim selectedLanguage As Common.Languages = Nothing
        If prevCatalogo IsNot Nothing Then selectedLanguage = prevCatalogo.GetSelectedLanguage
        ' Clearing the final catalog makes the Catalogo read below run a full load with its error
        ' handling.
        _FinalCatalog = Nothing

        Try

            With Me.Catalogo
            End With

            actualizado = True

        Catch ex As Exception
            ' On failure the previous catalog stays in use.
            _FinalCatalog = prevCatalogo
        End Try

        ' The reloaded catalog gets the dashboard's connection settings again, because it was
        ' built without them.
        If _FinalCatalog IsNot Nothing Then
            Catalogo.ConnectionMode = Me.ConnectionMode
            Catalogo.CustomConnection = Me.CustomConnection

            If prevCatalogo IsNot Nothing Then Me.Catalogo.SetSelectedLanguage(selectedLanguage)
        End If

        RaiseEvent CatalogUpdated(Me, EventArgs.Empty)

        Return actualizado
    End Function

    Public Sub UpdateDataSourceAlternativo()

        ' Checks the field instead of Catalogo so that this never triggers a catalog load.
        If _FinalCatalog IsNot Nothing Then
            Catalogo.ConnectionMode = Me.ConnectionMode
            Catalogo.CustomConnection = Me.CustomConnection
        End If

    End Sub

    Public ReadOnly Property ActiveReport As Report
        Get
            ' The first actual report of the tree; Nothing when there are none.
            Return Me.ActualReports.FirstOrDefault()
        End Get
    End Property

    ''' <summary>
    ''' Only the panels of the first report, never of the others.
    ''' </summary>
    Public ReadOnly Property Paneles As IEnumerable(Of DataPanel)
        Get
            If Me.ActualReports.Count > 0 Then
                Return Me.ActualReports.First.Panels
            Else
                Return {}
            End If
        End Get
    End Property

    Public ReadOnly Property Consultas As IEnumerable(Of SydadexQuery)
        Get
            Return Me.Paneles.Where(Function(p) p.Consulta IsNot Nothing).Select(Function(p) p.Consulta)
        End Get
    End Property

    ''' <summary>
    ''' Grows from the catalog's parameters in RefreshFinalCatalog and while ParametrosQueUsa is
    ''' being enumerated.
    ''' </summary>
    Property Parameters As IEnumerable(Of Parameter) = New Parameter() {} Implements IParameterDependent.Parameters

    ''' <summary>
    ''' Not serialized itself; the items are saved through UserBusinessItemsContainer. The setter
    ''' links each item back to this dashboard and rebuilds the final catalog when one exists.
    ''' </summary>
    <NoSerialize> Property UserBusinessItems As IEnumerable(Of UserBusinessItem)
        Get
            Return Me.UserBusinessItemsContainer.Items
        End Get
        Set(value As IEnumerable(Of UserBusinessItem))
            Me.UserBusinessItemsContainer.Items = value.ToList
            Me.UserBusinessItemsContainer.Items.EmptyIfNull.ForEach(Sub(item As UserBusinessItem)
                                                                        item.Dashboard = Me
                                                                    End Sub)
            OnUserBusinessItemsChanges()
        End Set
    End Property

    Public Sub OnUserBusinessItemsChanges()
        If Me._FinalCatalog IsNot Nothing Then
            RefreshFinalCatalog()
        End If
    End Sub

    Private Function NotNullUserBusinessItems() As IEnumerable(Of UserBusinessItem)

        If UserBusinessItems.IsNullOrEmpty() Then
            Return {}
        Else
            Return UserBusinessItems
        End If
    End Function

    Public Sub AddUserBusinessItem(ByVal item As UserBusinessItem)
        ' Goes through the property setter, so the items are relinked and the catalog is rebuilt.
        UserBusinessItems = NotNullUserBusinessItems().Concat({item})
    End Sub

    ''' <summary>
    ''' Inserts item right after posicion, among the top-level items only.
    ''' </summary>
    Public Sub InsertUserBusinessItem(ByVal item As UserBusinessItem, posicion As UserBusinessItem)
        Dim list = NotNullUserBusinessItems().ToList
        ' If posicion is not in the list IndexOf gives -1, so item is inserted at index 0.
        list.Insert(list.IndexOf(posicion) + 1, item)
        ' Assigning through the property relinks the items and rebuilds the catalog.
        UserBusinessItems = list
    End Sub

    Public Function AllUserBusinessItems() As List(Of UserBusinessItem)
        ' Flattens the items and all their sub-items at any depth, reading children through
        ' IBusinessItem.Items.
        Return NotNullUserBusinessItems.AllRecursive(Function(bi As ICommonBusinessItem) CType(bi, IBusinessItem).Items).ToList()
    End Function

    ''' <summary>
    ''' Nothing happens if the item is nowhere in the tree. A top-level item is removed through the
    ''' property, which rebuilds the catalog; a nested one is removed from the first item that lists
    ''' it among its Items, without going through that setter.
    ''' </summary>
    Public Sub RemoveIfExistsUserBusinessItem(userBusinessItem As UserBusinessItem)
        If AllUserBusinessItems.Contains(userBusinessItem) Then
            If UserBusinessItems.Contains(userBusinessItem) Then
                UserBusinessItems = UserBusinessItems.Except({userBusinessItem})
            Else
                For Each item In AllUserBusinessItems()
                    If item.Items?.Contains(userBusinessItem) Then
                        item.Items = item.Items.Where(Function(i) i IsNot userBusinessItem).ToList
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    Public Function VariablesQueUsa(ByVal panels As IEnumerable(Of DataPanel)) As IEnumerable(Of String)
        ' Only panels that have a query can use variables.
        Dim panelsWithQuery As List(Of DataPanel) = panels.Where(Function(panel) panel.Consulta IsNot Nothing).Select(Function(panel) panel).ToList

        ' With no queries the catalog is not touched, so no load is triggered.
        If panelsWithQuery.Count > 0 Then
            Return Catalogo.SqlVariablesIn(panelsWithQuery)
        Else
            Return {}
        End If
    End Function

    ''' <summary>
    ''' Ocurre cuando es necesario establecer valores para los parámetros que se usan el reporte
    ''' </summary>
    ''' <param name="reporte"></param>
    Public Event NecesitaEstablecerParametros(ByVal reporte As Report)

    ''' <summary>
    ''' Raises NecesitaEstablecerParametros only when one of the parameters the report uses has no
    ''' value assigned.
    ''' </summary>
    Friend Sub RaisePreguntarParametrosSiDebe(ByVal report As Report)

        'Parámetros requeridos
        Dim parameters As List(Of Parameter) = ParametrosQueUsa(report).ToList

        If parameters.Any(Function(param) Not param.IsAssigned) Then
            RaiseEvent NecesitaEstablecerParametros(report)
        End If

    End Sub

    Friend Sub OnParametersUpdated(ByVal updatedParameters As IEnumerable(Of Parameter)) Implements IParameterDependent.OnParametersUpdated
        ' Reports that use an updated parameter drop their cached column expression compatibility
        ' and SQL seed so they are recalculated; parameters are matched with Contains.
        For Each report As Report In ActualReports
            If ParametrosQueUsa(report).Any(Function(param) updatedParameters.Contains(param)) Then
                report.ForgetColumnExpresionsCompatibility()
                report.ChangeRememberSydadexSqlSeed()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lazy sequence over the variables used by all panels of the report.
    ''' </summary>
    Public Function ParametrosQueUsa(ByVal report As Report) As IEnumerable(Of Parameter)
        Return ParametrosQueUsa(report.Panels)
    End Function

    ''' <summary>
    ''' A variable is matched first against the dashboard parameters, then against the catalog's. A
    ''' catalog match is appended to Parameters during enumeration, so once a variable x has been
    ''' found in the catalog, later calls find it among the dashboard parameters. Variables with no
    ''' parameter are skipped.
    ''' </summary>
    Private Iterator Function ParametrosQueUsa(ByVal panels As IEnumerable(Of DataPanel)) As IEnumerable(Of Parameter)
        For Each variable In Me.VariablesQueUsa(panels)
            Dim found As Parameter = Parameters.FirstOrDefault(Function(p) p.Key.EsEquivalente(variable))
            If found IsNot Nothing Then
                Yield found
            Else
                Dim catalogParameter As Parameter = Catalogo.Parameters.FirstOrDefault(Function(p) p.Key.EsEquivalente(variable))
                If catalogParameter IsNot Nothing Then
                    Parameters = Parameters.Concat({catalogParameter})
                    Yield catalogParameter
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Devuelve el contenido tal cual se debe guardar en el archivo
    ''' </summary>
    Public Function FileContent() As String Implements IDashboard.FileContent, ISaveable.FileContent

        ' Any serialization error is surfaced as an SydadexException with a fixed message.
        Try
            ' Serializes the whole dashboard, including Reports and UserBusinessItemsContainer;
            ' members marked NoSerialize are left out.
            Return Me.SydadexSerialize
        Catch ex As Exception
            Throw New SydadexException(Literals.CouldNotGenerateTheDashboardContent)
        End Try

    End Function

    ''' <summary>
    ''' Empty hook; saving needs no preparation here.
    ''' </summary>
    Public Sub OnBeforeSave() Implements ISaveableAs.OnBeforeSave
    End Sub

    Public Sub OnAfterSave() Implements ISaveableAs.OnAfterSave
    End Sub

    ''' <summary>
    ''' Documented when the dashboard itself has documentation or, failing that, when any report or
    ''' folder at any depth has.
    ''' </summary>
    Public Function IsDocumented() As Boolean Implements IDocumentableTreeItemContainer.IsDocumented

        If Not Me.Documentation.IsNotNullOrEmpty Then
            Return Me.AllReportsBase.Any(Function(rep) rep.IsDocumented)
        End If

        Return True
    End Function

    Public Function ReadDocumentation() As String Implements IDocumentableTreeItem.ReadDocumentation
        Return Me.Documentation
    End Function

    Public Sub WriteDocumentation(text As String) Implements IDocumentableTreeItem.WriteDocumentation
        Me.Documentation = text
    End Sub

    Public Function DocumentationParent() As IDocumentableTreeItemContainer Implements IDocumentableTreeItem.DocumentationParent
        Return Nothing
    End Function

    ''' <summary>
    ''' Only the top-level items; deeper items are reached through their own containers.
    ''' </summary>
    Public Function DocumentationItems() As IEnumerable(Of IDocumentableTreeItem) Implements IDocumentableTreeItemContainer.DocumentationItems
        Return Me.Reports
    End Function

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
