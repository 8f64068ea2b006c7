' Lets the user pick the catalog a report is built from: a catalog in a registered server's tree,
' a local metadata file, or an entry in the recent-catalog list, which can be narrowed by text.
' Every route ends in the CatalogDefinitionSeleccionado setter. That setter swaps in the server's
' own definition when one has the same localizator, marks the panel modified and re-checks the
' new-cube command. On accept, GuardarCambios deserializes the chosen catalog, keeps it in Catalog
' when it is a common catalog, and writes it to the front of the recent list on disk.
' SelectNewCube instead wraps the location in a Cube and accepts at once, and Show returns the
' chosen location or the given default.
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel.Paneles
Imports DevExpress.Mvvm.Native
Imports System.ComponentModel
Imports System.Windows.Data
Imports System.Windows.Input


Namespace Reports

Partial Public Class PanelSeleccionCatalogo
    Inherits PanelBase

#Region "Propiedades visibles de la vista"

    ''' <summary>
    ''' Default view over the recent catalogs, filtered through FilterRecent; it is created in the
    ''' constructor, and FilterText must not be set before that because its setter refreshes this
    ''' view.
    ''' </summary>
    Private RecentCollectionView As CollectionView

    Private _FilterText As String
    Public Property FilterText As String
        Get
            Return _FilterText
        End Get
        Set
            _FilterText = Value
            ' Refresh re-runs FilterRecent over every recent catalog so the list follows the typed
            ' text.
            Me.RecentCollectionView.Refresh()
        End Set
    End Property

    Private _VistaSeleccionada As VistasSeleccionCatalogo
    Public Property VistaSeleccionada As VistasSeleccionCatalogo
        Get
            Return _VistaSeleccionada
        End Get
        Set
            _VistaSeleccionada = Value
            ' Before the panel is loaded, choosing Local leaves SelectedServer untouched; after
            ' loading it clears the server, which runs the SelectedServer setter below.
            If Me.IsLoaded AndAlso Value = VistasSeleccionCatalogo.Local Then
                Me.SelectedServer = Nothing
            End If
        End Set
    End Property


    Private _RegisteredServers As IEnumerable(Of RegisteredServer)
    Public Property RegisteredServers As IEnumerable(Of RegisteredServer)
        Get
            Return Me._RegisteredServers
        End Get
        Set
            Me._RegisteredServers = Value
        End Set
    End Property

    Private _CatalogosRecientes As IEnumerable(Of RecentCatalog)
    Public ReadOnly Property CatalogosRecientes As IEnumerable(Of RecentCatalog)
        Get
            Return Me._CatalogosRecientes
        End Get
    End Property

    Private _SelectedServer As RegisteredServer
    Public Property SelectedServer As RegisteredServer
        Get
            Return Me._SelectedServer
        End Get
        Set
            ' A server forces the Server view; clearing it forces Local. The inequality guard
            ' stops endless recursion: the Local setter sets SelectedServer to Nothing again, but
            ' by then the view is already Local, so the inner call goes straight on.
            If Value IsNot Nothing Then
                Me.VistaSeleccionada = VistasSeleccionCatalogo.Server
            ElseIf Me.VistaSeleccionada <> VistasSeleccionCatalogo.Local Then
                Me.VistaSeleccionada = VistasSeleccionCatalogo.Local
            End If

            Me._SelectedServer = Value
            ' Any server change drops the previously chosen catalog.
            Me.CatalogDefinitionSeleccionado = Nothing
            ' The server's catalogs are shown to choose from.
            Me.ControlServidorRegistrado.Mostrar(Value?.Catalogs, Nothing)
        End Set
    End Property

    ''' <summary>A catalog chosen among the server's is the selected catalog.</summary>
    Private Sub ControlServidorRegistrado_SelectedItemChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object))
        ' Only catalog nodes change the selection; other node types leave it as it was.
        Dim nodo = TryCast(e.NewValue, Controls.NodoCatalogDefinition)
        If nodo IsNot Nothing Then Me.CatalogDefinitionSeleccionado = nodo.CatalogDefinition
    End Sub

    ''' <summary>
    ''' Reads the selected catalog's localizator; writing converts the text to a file location and
    ''' goes through SelectedCatalogLocation, which builds a fresh definition.
    ''' </summary>
    Public Property DisplayCatalogPath As String
        Get
            Return Me.CatalogDefinitionSeleccionado?.Localizator
        End Get
        Set
            Me.SelectedCatalogLocation = Value.ToFileLocation
        End Set
    End Property

    Public Property SelectedCatalogLocation As IReadableFileLocation
        Get
            If Me.CatalogDefinitionSeleccionado Is Nothing Then
                Return Nothing
            Else
                Return Me.CatalogDefinitionSeleccionado.Location
            End If
        End Get
        Set
            ' Nothing clears the selection; any other location is wrapped in a new definition,
            ' which the CatalogDefinitionSeleccionado setter may still replace with a server's.
            If Value IsNot Nothing Then
                Me.CatalogDefinitionSeleccionado = New CatalogDefinition(Value)
            Else
                Me.CatalogDefinitionSeleccionado = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' Searches every registered server's catalogs in order and returns the first whose localizator
    ''' matches exactly; servers without catalogs are skipped, and an empty path or no match gives
    ''' Nothing.
    ''' </summary>
    Private Function CatalogDefinitionFromCatalogPath(catPath As String) As CatalogDefinition

        If catPath.IsNotNullOrEmpty Then
            For Each srv In Me.RegisteredServers
                If srv.Catalogs Is Nothing Then
                    Continue For
                End If

                For Each item In srv.Catalogs.AllCatalogs

                    If item.Localizator = catPath Then
                        Return DirectCast(item, CatalogDefinition)
                    End If
                Next
            Next
        End If

        Return Nothing
    End Function

    Private _SelectedCatalogDefinition As CatalogDefinition
    Public Property CatalogDefinitionSeleccionado As CatalogDefinition
        Get
            Return Me._SelectedCatalogDefinition
        End Get
        Set
            If Value IsNot Nothing Then
                Dim catFromCatPath = Me.CatalogDefinitionFromCatalogPath(Value.Localizator)
                ' FirstNotNull prefers the server's definition and falls back to the given one, so
                ' a local file whose localizator equals a server catalog's resolves to the
                ' server's instance.
                Value = Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({catFromCatPath, Value})
            End If
            Me._SelectedCatalogDefinition = Value
            ' The panel counts as modified exactly while a catalog is selected.
            Me.Modificado = Value IsNot Nothing
            ' The new-cube command's can-execute depends on SelectedCatalogLocation, so it must be
            ' re-evaluated on every change; the command must therefore already exist when this
            ' runs.
            Me.SelectNewCubeCommand.RaiseCanExecuteChanged()
        End Set
    End Property

    Private _CatalogGuidFilter As String
    Public Property CatalogGuidFilter As String
        Get
            Return Me._CatalogGuidFilter
        End Get
        Set
            Me._CatalogGuidFilter = Value
        End Set
    End Property

#End Region

#Region "Inicio"
    Public Sub New()
        Me.New(Nothing, True, Nothing)
    End Sub
    Public Sub New(allowCubes As Boolean)
        Me.New(Nothing, allowCubes, Nothing)

    End Sub

    Public Sub New(catalogDefinition As CatalogDefinition, catalogGuid As String)
        Me.New(catalogDefinition, True, catalogGuid)

    End Sub

    Public Sub New(catalogPath As IReadableFileLocation, catalogGuid As String)
        Me.New(catalogPath.ToCatalogDefinition, True, catalogGuid)
    End Sub

    ''' <summary>
    ''' Step order matters: the collection view and SelectNewCubeCommand are created before
    ''' CatalogDefinitionSeleccionado is set, because that setter calls the command.
    ''' </summary>
    Private Sub New(catalogDefinition As CatalogDefinition, allowCubes As Boolean, catalogGuid As String)
        MyBase.New(Global.ValmeZo.Language.Literals.Catalog)
        InitializeComponent()
        Me.RegisteredServers = Config.Common.Servers
        ' With no recent-catalog file yet, the list starts empty rather than Nothing.
        Me._CatalogosRecientes = If(Files.RecentCatalogs.Exists, Files.RecentCatalogs.ReadAllText().SydadexDeserialize(Of List(Of RecentCatalog))(), New List(Of RecentCatalog))
        Me.RecentCollectionView = CType(CollectionViewSource.GetDefaultView(Me._CatalogosRecientes), CollectionView)
        Me.RecentCollectionView.Filter = AddressOf FilterRecent
        Me.CatalogGuidFilter = catalogGuid
        Me.SelectNewCubeCommand = New Comando(Sub() SelectNewCube(), Function() allowCubes AndAlso Me.SelectedCatalogLocation IsNot Nothing)
        Me.SeleccionarLocalCommand = New Comando(Sub() SeleccionarLocal())
        Me.CatalogDefinitionSeleccionado = catalogDefinition
        AddHandler Loaded, Sub() OnPanelLoaded()
        AddHandler CommonConfiguration.ConfigurationChanged, Sub() OnCommonConfigurationChanged()
        Me.DataContext = New Clon(Me)
    End Sub

    Private Sub OnPanelLoaded()

        ' A server chosen before loading brings back the Server view, and bindings are told to
        ' re-read.
        If Me.SelectedServer IsNot Nothing Then
            Me.VistaSeleccionada = VistasSeleccionCatalogo.Server
            Me.NotifySomePropertiesMightHaveChanged
        End If
    End Sub

    Private Function FilterRecent(recent As Object) As Boolean
        ' An empty filter shows everything; otherwise a case-insensitive substring match on the
        ' localizator is used, so "ventas" matches a path containing "VentasNorte".
        If Me.FilterText.IsNullOrEmpty Then
            Return True
        Else
            Return DirectCast(recent, RecentCatalog).Location.Localizator.IndexOf(Me.FilterText, StringComparison.OrdinalIgnoreCase) >= 0
        End If
    End Function

#End Region

#Region "Operar con el catalogo seleccionado"

    Private ReadOnly SelectNewCubeCommand As Comando


    Private Sub SelectNewCube()
        ' The cube points at SydadexClone of the selected location and is accepted immediately;
        ' GuardarCambios then sees Cube set and returns True without loading.
        Dim myCube As New Cube With {.SourceCatalogLocation = Me.SelectedCatalogLocation.SydadexClone}
        Me.Cube = myCube
        Me.Aceptar()
    End Sub

    Public Property Cube As Cube

    Public Property Catalog As ICommonCatalog

    Public Overrides Function GuardarCambios() As Boolean

        If Me.CatalogDefinitionSeleccionado Is Nothing OrElse Me.CatalogDefinitionSeleccionado.IsDirectory Then
            UserInteraction.Box(Global.ValmeZo.Language.Literals.SelectACatalogWithWhichToBuildYourReport)
            Return False
        End If

        If Me.Cube IsNot Nothing Then
            Return True
        End If

        ' With Ctrl held, the cube is built through the command, which accepts on its own, so this
        ' call returns False.
        If (Device.IsControlKeyDown And Me.Cube Is Nothing) Then
            SelectNewCubeCommand.Execute
            Return False
        End If

        Try

            Mouse.OverrideCursor = Cursors.Wait

            Dim loaded = Me.CatalogDefinitionSeleccionado.ReadAllText().SydadexDeserialize(Of Object)()

            ' The wait cursor is reset before any message box, both here and in the Catch.
            Mouse.OverrideCursor = Nothing

            If loaded Is Nothing Then
                UserInteraction.Box(Global.ValmeZo.Language.Literals.NoCatalogFoundOnTheSpecifiedRoute)
                Return False
            End If

            ' Only common catalogs are accepted and remembered; cubes and any other type are
            ' rejected with a message.
            If TypeOf loaded Is ICommonCatalog Then

                Me.Catalog = DirectCast(loaded, ICommonCatalog)
                RecordarCatalogoReciente()

            ElseIf TypeOf loaded Is ICube Then

                UserInteraction.Box(Global.ValmeZo.Language.Literals.ReportsFromCubesAreNotYetAvailable)
                Return False

            Else
                UserInteraction.Box(String.Format(Global.ValmeZo.Language.Literals.TheObjectTypeParameterBetweenQuotesNotValidSource, loaded.GetType.FullName))
                Return False

            End If

            Return True

        Catch ex As Exception
            Mouse.OverrideCursor = Nothing
            UserInteraction.Box(Global.ValmeZo.Language.Literals.ItWasNotPossibleToUseThisCatalog, ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The chosen catalog goes first in the recent catalogs that this panel lists, keeping the
    ''' language it was last shown in.
    ''' </summary>
    Private Sub RecordarCatalogoReciente()
        Dim location = Me.SelectedCatalogLocation
        ' An existing entry with the same localizator is reused, otherwise a new one is made; it
        ' is written first, followed by all the others except itself, so it never appears twice.
        Dim reciente = If(Me.CatalogosRecientes.FirstOrDefault(Function(r) r.Location?.Localizator = location.Localizator), New RecentCatalog With {.Location = location})
        reciente.Date = Date.Now
        ' The folder is created first so the very first save can succeed.
        Files.RecentCatalogs.Directory.Create()
        Files.RecentCatalogs.WriteAllText({reciente}.Concat(Me.CatalogosRecientes.Where(Function(r) r IsNot reciente)).ToList.SydadexSerialize)
    End Sub

    Public Shared Function Show() As IReadableFileLocation
        Return Show(Nothing)
    End Function
    ''' <summary>
    ''' Returns the selected location when the window is accepted, otherwise the default that was
    ''' passed in.
    ''' </summary>
    Public Shared Function Show(defaultSelectedPath As IReadableFileLocation) As IReadableFileLocation
        Dim ventana As New PanelSeleccionCatalogo(defaultSelectedPath, Nothing)

        If VentanaBase.MostrarVentana(ventana) Then
            Return ventana.SelectedCatalogLocation
        Else
            Return defaultSelectedPath
        End If
    End Function

    Public Property SeleccionarLocalCommand As Comando
    Public Sub SeleccionarLocal()
        Dim filter As New OpenFileDialogOptions With {.Extensions = {FileExtensions.metadata}}
        Dim selected = OpenFileDialog.SelectFile(filter)
        ' Cancelling the dialog leaves the current selection unchanged.
        If selected IsNot Nothing Then Me.SelectedCatalogLocation = New FileLocation(selected)
    End Sub

#End Region

#Region "Abrir el catalogo seleccionado"
    ''' <summary>
    ''' The tree item is ignored; opening depends only on the current selection.
    ''' </summary>
    Private Sub Catalogo_Open(serverItem As IFileDefinition)

        Catalogo_Open()
    End Sub
    Private Sub Catalogo_Open()
        ' Accepts only when a catalog is selected.
        If Me.CatalogDefinitionSeleccionado IsNot Nothing Then
            Me.Aceptar()
        End If

    End Sub

    Private Sub OnCommonConfigurationChanged()
        ' Reloads the servers whenever the shared configuration changes, then refreshes the
        ' bindings.
        Me.RegisteredServers = Config.Common.Servers
        Me.NotifySomePropertiesMightHaveChanged
    End Sub

#End Region

End Class

End Namespace
