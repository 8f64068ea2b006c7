' Edits a RegisteredServer in a dialog whose ModelProperty-marked properties are bound to the
' server being edited, and the shared entry points CreateNewRegisteredServer and Edit open it
' modally. Each panel holds its own engine context, taken from the caller or from the global
' configuration. It uses that context to find, add or remove the network credentials whose host
' matches the server URI. Verification makes that context the global one only while it contacts
' the server. On save, only the server URI or the directory location is kept, depending on the
' server type.
Imports System.Windows
Imports System.Windows.Markup
Imports ValmeZo
Imports ValmeZo.App
Imports ValmeZo.Language.Literals
Imports Sydadex.Sql

Namespace Paneles
Public Partial Class PanelRegisteredServer : Inherits PanelBase

  Private Sub New(servidor As RegisteredServer, environment As IEngineContext)
    MyBase.New(Server)
    ' Prefers the caller's context and falls back to the global one, so Environment is Nothing
    ' only when both are missing.
    Me.Environment = Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({environment, Config.Common.Environment})
    EstablecerViewModel(servidor, False)
    InitializeComponent()
    StartSize = New Size(450, MinHeight)
    IsHeightSizable = False
    AcceptIconVisible = False
  End Sub

#Region "Propiedades"

  Public Property StringServerUri As String
  <ModelProperty>
  Public Property Name As String
  <ModelProperty>
  Public Property Icon As IImageBytes
  <ModelProperty>
  Public Property DirectoryLocation As IDirectoryLocation
  <ModelProperty>
  Public Property ServerUri As Uri
    Get
      ' Stored as text in StringServerUri and converted through TryToUri on every read; setting
      ' Nothing clears the text.
      Return StringServerUri?.TryToUri
    End Get
    Set
      StringServerUri = Value?.ToString
    End Set
  End Property
  <ModelProperty>
  Public Property RegisteredServerType As RegisteredServerType

  Public ReadOnly Property CurrentServerCredentials As HostNetworkCredentials
    Get
      ' Returns the first credentials entry in the panel context whose host matches the URI host
      ' by EsEquivalente, or Nothing when the URI is not a well-formed absolute URI or no entry
      ' matches.
      Return If(ServerUri.IsWellFormedAbsoluteUri,
        Environment?.NetworkCredentials.EmptyIfNull.FirstOrDefault(Function(credentials) credentials?.Host?.Host.EsEquivalente(ServerUri.Host)),
        Nothing)
    End Get
  End Property

#End Region

#Region "Variables"
  Private Environment As IEngineContext
#End Region

#Region "Propiedades calculadas"
  Public ReadOnly Property IsNameEnabled As Boolean
    Get
      Return Not IsSydadexServer
    End Get
  End Property
  Public ReadOnly Property IsSydadexServer As Boolean
    Get
      Return TypeOf DirectoryLocation Is SydadexServerDirectoryLocation
    End Get
  End Property
#End Region

  Public Property VerificarCommand As New Comando(Sub() Verificar())

  Private Sub Verificar()

    ' The global context is saved here and restored in Finally, so the panel's credentials apply
    ' only during this check, even when the connection fails.
    Dim environmentBackup = Config.Common.Environment
    Try
      'establecer el NetworkCredential que está en el servidor registrado antes de confiar en un método de conexión nuevo
      Config.Common.Environment = Me.Environment
      ' A separate server object is built from the current fields, so the edited server changes
      ' only through the name copied back below.
      Dim server = New RegisteredServer With {.DirectoryLocation = DirectoryLocation, .ServerUri = ServerUri, .RegisteredServerType = RegisteredServerType}
      server.RefreshCatalogsAndReports()
      If server.Name?.IsNotNullOrEmpty Then Name = server.Name
      UserInteraction.Box(TheConnectionToSydadexServerHasBeenEstablishedSuccessfully)
    Catch ex As Exception
      UserInteraction.Box(TheConnectionToTheServerHasFailed, ex)
    Finally
      Config.Common.Environment = environmentBackup
    End Try
  End Sub

  ''' <summary>
  ''' Content can be browsed only for location-type servers, and the explorer receives a new server
  ''' object built from the current fields.
  ''' </summary>
  Public ReadOnly Property ShowContentCommand As New Comando(AddressOf ShowContent, Function() RegisteredServerType = RegisteredServerType.Location)

  Private Sub ShowContent()
    PanelRegisteredServerExplorer.Show(New RegisteredServer With {.Name = Name, .DirectoryLocation = DirectoryLocation, .ServerUri = ServerUri, .RegisteredServerType = RegisteredServerType})
  End Sub

  Public ReadOnly Property ConfigureCredentialsCommand As New Comando(AddressOf ConfigureCredentials, Function() RegisteredServerType = RegisteredServerType.Server AndAlso ServerUri.IsWellFormedAbsoluteUri)

  ''' <summary>
  ''' Opens the credential editor on the matching entry, or on a new entry for the URI. After
  ''' acceptance a new entry is appended to the list, and a new global context is created when
  ''' neither the panel nor the configuration has one.
  ''' </summary>
  Private Sub ConfigureCredentials()
    Dim currentCredentials = CurrentServerCredentials
    If currentCredentials Is Nothing Then currentCredentials = New HostNetworkCredentials With {.Host = ServerUri}
    If PanelNetworkCredential.Show(currentCredentials) Then
      Dim credentials = (Environment?.NetworkCredentials).EmptyIfNull()
      If Not credentials.Contains(currentCredentials) Then credentials = credentials.Concat({currentCredentials}).ToList()
      If Environment Is Nothing AndAlso Config.Common.Environment Is Nothing Then
        Config.Common.Environment = New EngineContext()
        Environment = Config.Common.Environment
      End If
      Environment.NetworkCredentials = credentials
    End If
  End Sub

  Public ReadOnly Property DeleteCredentialsCommand As New Comando(AddressOf DeleteCredentials, Function() RegisteredServerType = RegisteredServerType.Server AndAlso ServerUri.IsWellFormedAbsoluteUri)

  Private Sub DeleteCredentials()
    Dim currentCredentials = CurrentServerCredentials
    If currentCredentials IsNot Nothing Then
      ' Removal compares references, so only the exact entry returned by CurrentServerCredentials
      ' is dropped.
      Environment.NetworkCredentials = Environment.NetworkCredentials.Where(Function(cred) cred IsNot currentCredentials).ToList()
    End If
  End Sub

  Public Overrides Function GuardarCambios() As Boolean
    ' Only one location kind is kept: a Sydadex server keeps its URI, and every other type keeps its
    ' directory location.
    If RegisteredServerType = RegisteredServerType.Server Then DirectoryLocation = Nothing Else ServerUri = Nothing
    Return MyBase.GuardarCambios()
  End Function

  Public Shared Function CreateNewRegisteredServer(collection As IList(Of RegisteredServer)) As Boolean
    Return CreateNewRegisteredServer(collection, Nothing)
  End Function
  Public Shared Function CreateNewRegisteredServer(collection As IList(Of RegisteredServer), environment As IEngineContext) As Boolean
    ' The new server is added to the collection only when the dialog is accepted.
    Dim newServer = New RegisteredServer
    If VentanaBase.MostrarVentana(New PanelRegisteredServer(newServer, environment)) Then
      collection.Add(newServer)
      Return True
    End If
    Return False
  End Function

  Public Shared Function Edit(def As RegisteredServer, collection As IList(Of RegisteredServer), environment As IEngineContext) As Boolean
    If VentanaBase.MostrarVentana(New PanelRegisteredServer(def, environment)) Then
      ' Removing and reinserting at the same index keeps the item's position while signalling a
      ' change to collections that report removals and insertions.
      Dim index = collection.IndexOf(def)
      collection.Remove(def)
      collection.Insert(index, def)
      Return True
    End If
    Return False
  End Function

End Class
End Namespace
