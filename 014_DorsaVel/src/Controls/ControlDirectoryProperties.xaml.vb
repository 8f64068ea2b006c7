Imports System.Windows
Imports System.Windows.Controls
Imports ValmeZo
Imports DralaZa
Imports Sydadex.Sql
Imports DorsaVel.Paneles
Imports DorsaVel.Reports

Namespace Controls
''' <summary>
''' Edits one folder's settings. Each Actual* property reads the own value, falling back to
''' ParentProperties. Writes always go to the own value.
''' </summary>
Public Class ControlDirectoryProperties : Inherits Control

    ''' <summary>
    ''' Registered without metadata, so the value defaults to False, has no change callback, and
    ''' nothing else in this class reads it.
    ''' </summary>
    Public Shared ReadOnly IsGlobalConfigurationProperty As _
           DependencyProperty = DependencyProperty.Register(NameOf(IsGlobalConfiguration),
                                                 GetType(Boolean),
                                                 GetType(ControlDirectoryProperties))

    ''' <summary>
    ''' Each change of this property runs OnOwnPropertiesPropertyChanged, which rebuilds or clears
    ''' ViewModel.
    ''' </summary>
    Public Shared ReadOnly OwnPropertiesProperty As _
           DependencyProperty = DependencyProperty.Register(NameOf(OwnProperties),
                                                 GetType(IEngineContext),
                                                 GetType(ControlDirectoryProperties),
                                                 New FrameworkPropertyMetadata(AddressOf OnOwnPropertiesPropertyChanged))

    ''' <summary>
    ''' A new view model is built every time OwnProperties changes. Setting OwnProperties to Nothing
    ''' clears ViewModel, and the Edit commands that use ViewModel then fail.
    ''' </summary>
    Private Shared Sub OnOwnPropertiesPropertyChanged(ByVal cdp As ControlDirectoryProperties, ByVal e As DependencyPropertyChangedEventArgs)

        ' The null test comes before the cast, so no view model is ever built around a missing
        ' context.
        If e.NewValue Is Nothing Then
            cdp.ViewModel = Nothing
            Exit Sub
        End If

        ' The new model wraps the incoming context and also receives this control; the previous
        ' ViewModel is replaced, not updated.
        cdp.ViewModel = New TwoWayViewModelClon(Of IEngineContext)(CType(e.NewValue, IEngineContext), cdp)
    End Sub

    ''' <summary>
    ''' ParentProperties supplies the fallback values for every Actual* getter; ActualConnection
    ''' also requires it to implement ISharedContext.
    ''' </summary>
    Public Shared ReadOnly ParentPropertiesProperty As _
           DependencyProperty = DependencyProperty.Register(NameOf(ParentProperties),
                                                 GetType(IEngineContext),
                                                 GetType(ControlDirectoryProperties),
                                                 New FrameworkPropertyMetadata(AddressOf OnParentPropertiesPropertyChanged))

    ''' <summary>
    ''' A parent change can alter every Actual* value without touching the own values. Only existing
    ''' bindings are refreshed, and only when DataContext is the view model.
    ''' </summary>
    Private Shared Sub OnParentPropertiesPropertyChanged(ByVal cdp As ControlDirectoryProperties, ByVal e As DependencyPropertyChangedEventArgs)
        ' The notification goes to DataContext, not to ViewModel; they reach the same object only
        ' if something assigns one to the other, and a DataContext of Nothing or of another type
        ' is skipped.
        If TypeOf cdp.DataContext Is TwoWayViewModelClon(Of IEngineContext) Then
            CType(cdp.DataContext, TwoWayViewModelClon(Of IEngineContext)).NotifySomePropertiesMightHaveChanged()
        End If
    End Sub

    ''' <summary>
    ''' The key stays private, so only this control can set ViewModel.
    ''' </summary>
    Private Shared ReadOnly ViewModelPropertyKey As _
           DependencyPropertyKey = DependencyProperty.RegisterReadOnly(NameOf(ViewModel),
                                                           GetType(TwoWayViewModelClon(Of IEngineContext)),
                                                           GetType(ControlDirectoryProperties),
                                                           New FrameworkPropertyMetadata(Nothing))

    ''' <summary>
    ''' Public identifier for bindings and GetValue; calling SetValue with it instead of the key
    ''' throws, because the property is registered read-only.
    ''' </summary>
    Public Shared ReadOnly ViewModelProperty As DependencyProperty = ViewModelPropertyKey.DependencyProperty

    Shared Sub New()
        ' Runs once per AppDomain, before the type is first used: it loads the theme dictionary
        ' from the pack URI and takes the entry keyed by this control's type as the default
        ' Template, which stays Nothing if that key is absent.
        TemplateProperty.OverrideMetadata(GetType(ControlDirectoryProperties),
                                           New FrameworkPropertyMetadata(New ResourceDictionary() With {
                                                                            .Source = New Uri("pack://application:,,,/DorsaVel;component/Themes/ControlDirectoryPropertiesTemplate.xaml",
                                                                                              UriKind.Absolute)
                                                                        }.Item(GetType(ControlDirectoryProperties))))
    End Sub

    Public Property IsGlobalConfiguration As Boolean
        Get
            ' GetValue returns Object; Visual Basic converts it implicitly to the declared type in
            ' this getter and in the three that follow.
            Return GetValue(IsGlobalConfigurationProperty)
        End Get
        Set(value As Boolean)
            SetValue(IsGlobalConfigurationProperty, value)
        End Set
    End Property

    Public Property OwnProperties As IEngineContext
        Get
            Return GetValue(OwnPropertiesProperty)
        End Get
        Set(value As IEngineContext)
            SetValue(OwnPropertiesProperty, value)
        End Set
    End Property

    Public Property ParentProperties As IEngineContext
        Get
            Return GetValue(ParentPropertiesProperty)
        End Get
        Set(value As IEngineContext)
            SetValue(ParentPropertiesProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Other code can read ViewModel, but only the private setter, through ViewModelPropertyKey,
    ''' can change it.
    ''' </summary>
    Public Property ViewModel As TwoWayViewModelClon(Of IEngineContext)
        Get
            Return GetValue(ViewModelProperty)
        End Get
        Private Set(value As TwoWayViewModelClon(Of IEngineContext))
            SetValue(ViewModelPropertyKey, value)
        End Set
    End Property

#Region "Database Properites (Fields)"

#Region "Files"

    ''' <summary>
    ''' A plain auto-property, not a dependency property, so assigning it raises no change
    ''' notification from this class; bindings to ActualCatalogFile see a new value only when
    ''' something refreshes them.
    ''' </summary>
    <ModelProperty>
    Public Property CatalogFile As IFileLocation

    ''' <summary>
    ''' Reading returns CatalogFile if set, else the parent's. With own Nothing and parent X, it
    ''' reads X. Writing X stores X as the own value, so it stops following later parent changes.
    ''' </summary>
    Public Property ActualCatalogFile As IFileLocation
        Get
            ' With no parent, ParentProperties?.CatalogFile yields Nothing, so the own value is
            ' the only candidate; a two-element array is built on every read.
            Return Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({CatalogFile, ParentProperties?.CatalogFile})
        End Get
        Set(value As IFileLocation)
            CatalogFile = value
        End Set
    End Property

#End Region

#Region "Directories"

    <ModelProperty>
    Public Property BakLocation As IDirectoryLocation

    ''' <summary>
    ''' Same pattern as ActualCatalogFile: the own BakLocation wins, and the parent's is used only
    ''' when the own value is Nothing.
    ''' </summary>
    Public Property ActualBakLocation As IDirectoryLocation
        Get
            Return Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({BakLocation, ParentProperties?.BakLocation})
        End Get
        Set(value As IDirectoryLocation)
            BakLocation = value
        End Set
    End Property

#End Region

#Region "Other"

    ''' <summary>
    ''' The property and its type share the name GitHubToken, so New GitHubToken() in
    ''' EditGitHubToken refers to the type.
    ''' </summary>
    <ModelProperty>
    Public Property GitHubToken As GitHubToken

    Public Property ActualGitHubToken As GitHubToken
        Get
            Return Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({GitHubToken, ParentProperties?.GitHubToken})
        End Get
        Set(value As GitHubToken)
            GitHubToken = value
        End Set
    End Property

    <ModelProperty>
    Public Property AmazonKey As IAmazonKey

    ''' <summary>
    ''' The setter writes the own AmazonKey, so after any assignment, including one that repeats the
    ''' parent's value, later parent changes no longer show through.
    ''' </summary>
    Public Property ActualAmazonKey As IAmazonKey
        Get
            Return Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({AmazonKey, ParentProperties?.AmazonKey})
        End Get
        Set(value As IAmazonKey)
            AmazonKey = value
        End Set
    End Property

    <ModelProperty>
    Public Property GoogleCalendar As IGoogleCalendar

    ''' <summary>
    ''' Reads fall back to ParentProperties.GoogleCalendar only while the own GoogleCalendar is
    ''' Nothing.
    ''' </summary>
    Public Property ActualGoogleCalendar As IGoogleCalendar
        Get
            Return Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({GoogleCalendar, ParentProperties?.GoogleCalendar})
        End Get
        Set(value As IGoogleCalendar)
            GoogleCalendar = value
        End Set
    End Property

#Region "Obsoletas"

    <ModelProperty>
    Public Property BakDirectory As IO.DirectoryInfo

    ''' <summary>
    ''' Follows the same own-then-parent rule as the other Actual* properties, for a DirectoryInfo
    ''' value.
    ''' </summary>
    Public Property ActualBakDirectory As IO.DirectoryInfo
        Get
            Return Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({BakDirectory, ParentProperties?.BakDirectory})
        End Get
        Set(value As IO.DirectoryInfo)
            BakDirectory = value
        End Set
    End Property

#End Region

#Region "Database Related"

    <ModelProperty>
    Public Property Connection As IDataSource

    Public Property ActualConnection As IDataSource
        Get
            ' A non-null ParentProperties must implement ISharedContext here. DirectCast throws
            ' instead of skipping the parent value.
            Return Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({Connection, DirectCast(ParentProperties, ISharedContext)?.Connection})
        End Get
        Set(value As IDataSource)
            Connection = value
        End Set
    End Property

    <ModelProperty>
    Public Property MailAccount As SmtpAccount

    ''' <summary>
    ''' Unlike ActualConnection, this getter reads MailAccount straight from ParentProperties
    ''' through IEngineContext, with no cast.
    ''' </summary>
    Public Property ActualMailAccount As SmtpAccount
        Get
            Return Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({MailAccount, ParentProperties?.MailAccount})
        End Get
        Set(value As SmtpAccount)
            MailAccount = value
        End Set
    End Property

    <ModelProperty>
    Public Property DownloadsDirectory As IO.DirectoryInfo

    ''' <summary>
    ''' The own DownloadsDirectory wins; with it unset and no parent, only Nothing is offered to
    ''' FirstNotNull.
    ''' </summary>
    Public Property ActualDownloadsDirectory As IO.DirectoryInfo
        Get
            Return Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({DownloadsDirectory, ParentProperties?.DownloadsDirectory})
        End Get
        Set(value As IO.DirectoryInfo)
            DownloadsDirectory = value
        End Set
    End Property

    ''' <summary>
    ''' Replacements, Proxy and NetworkCredentials have no Actual* counterpart, so they never fall
    ''' back to ParentProperties.
    ''' </summary>
    <ModelProperty>
    Public Property Replacements As List(Of Replacement)

#End Region

#End Region

    <ModelProperty>
    Public Property Proxy As INetworkProxy

    <ModelProperty>
    Public Property NetworkCredentials As IEnumerable(Of HostNetworkCredentials)

#End Region

    ''' <summary>
    ''' Comes from the shared SydadexDirectories, so it is the same for every instance and ignores
    ''' both OwnProperties and ParentProperties.
    ''' </summary>
    Public ReadOnly Property ConfigurationDirectory As IO.DirectoryInfo
        Get
            Return SydadexDirectories.ConfigurationDirectory
        End Get
    End Property

    ''' <summary>
    ''' Read from Config.Machine on every access; the property raises no notification if that
    ''' setting changes.
    ''' </summary>
    Public ReadOnly Property UseMachineConfiguration As Boolean
        Get
            Return Config.Machine.UseMachineConfiguration
        End Get
    End Property

#Region "EditCommands"

    ''' <summary>
    ''' Each command is created once per control instance by the property initializer and stays
    ''' bound to this instance's private method.
    ''' </summary>
    Public ReadOnly Property EditMailAccountCommand As Comando = New Comando(AddressOf EditMailAccount)

    Private Sub EditMailAccount()

        ' Editing starts from a clone of the own value, or a new empty account, never from the
        ' inherited one. The property is replaced only when the panel confirms, so a cancel leaves
        ' it untouched.
        Dim modelo As SmtpAccount =
            Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({MailAccount, New SmtpAccount()}).SydadexClone()

        If PanelSmtpAccount.Show(modelo) Then
            MailAccount = modelo
        End If
    End Sub

    Public ReadOnly Property EditGitHubTokenCommand As Comando = New Comando(AddressOf EditGitHubToken)

    Private Sub EditGitHubToken()

        ' Same flow as EditMailAccount: a clone of the own token, or a new empty one, goes to the
        ' panel, and GitHubToken is replaced only when Show confirms.
        Dim modelo As GitHubToken =
            Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({GitHubToken, New GitHubToken()}).SydadexClone()

        If PanelGitHubToken.Show(modelo) Then
            GitHubToken = modelo
        End If
    End Sub

    Public ReadOnly Property EditAmazonKeyCommand As Comando = New Comando(AddressOf EditAmazonKey)

    Private Sub EditAmazonKey()
        ' Typed as the interface, with a concrete AmazonKey as the empty fallback; the clone, not
        ' the original, is what gets stored.
        Dim modelo As IAmazonKey =
            Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({AmazonKey, New AmazonKey()}).SydadexClone()

        If PanelAmazonKey.Show(modelo) Then
            AmazonKey = modelo
        End If
    End Sub

    Public ReadOnly Property EditGoogleCalendarCommand As Comando = New Comando(AddressOf EditGoogleCalendar)

    Private Sub EditGoogleCalendar()
        ' Editing never starts from ParentProperties.GoogleCalendar, so confirming the panel
        ' creates an own value even if it matches the inherited one.
        Dim modelo As IGoogleCalendar =
            Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({GoogleCalendar, New GoogleCalendar()}).SydadexClone()

        If PanelGoogleCalendar.Show(modelo) Then
            GoogleCalendar = modelo
        End If
    End Sub

    ''' <summary>
    ''' Unlike the clone-based editors, EditBakLocation hands the current own value to the panel as
    ''' is.
    ''' </summary>
    Public ReadOnly Property EditBakLocationCommand As Comando = New Comando(AddressOf EditBakLocation)

    Private Sub EditBakLocation()
        ' The panel's result is assigned unconditionally, whatever it returns.
        BakLocation = PanelDirectoryLocation.Show(BakLocation)
    End Sub

    Public ReadOnly Property EditCatalogFileCommand As Comando = New Comando(AddressOf EditCatalogFile)

    Private Sub EditCatalogFile()

        ' The panel's result is stored as an IFileLocation. Nothing is kept as Nothing without a
        ' cast.
        Dim fileLocation As IReadableFileLocation = PanelSeleccionCatalogo.Show(CatalogFile)

        ' A non-null result that does not implement IFileLocation makes DirectCast throw
        ' InvalidCastException instead of storing Nothing.
        CatalogFile =
            If(fileLocation Is Nothing,
                Nothing,
                DirectCast(fileLocation, IFileLocation))
    End Sub

    ''' <summary>
    ''' Unlike the other editors, this command depends on ViewModel, so it needs OwnProperties to be
    ''' set first.
    ''' </summary>
    Public ReadOnly Property EditNetworkCredentialsCommand As Comando = New Comando(AddressOf EditNetworkCredentials)

    Private Sub EditNetworkCredentials()
        ' Requires OwnProperties to be set, since ViewModel is Nothing otherwise. LoadModel runs
        ' before NetworkCredentials is read and reassigned.
        ViewModel.LoadModel()
        NetworkCredentials = PanelManageNetworkCredentials.Show(NetworkCredentials)
    End Sub

    Public ReadOnly Property EditProxyCommand As Comando = New Comando(AddressOf EditProxy)

    Private Sub EditProxy()
        ' A cancelled panel leaves Proxy unchanged, because only the clone was edited.
        Dim modelo As INetworkProxy =
            Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull({Proxy, New NetworkProxy()}).SydadexClone()

        ' Proxy is reassigned only when Show returns True; on any other result the clone is
        ' discarded.
        If PanelProxy.Show(modelo) Then
            Proxy = modelo
        End If
    End Sub

    Public ReadOnly Property EditReplacementsCommand As Comando = New Comando(AddressOf EditReplacements)

    Private Sub EditReplacements()
        ' The panel always receives a list, empty when none is set. Its result passes through
        ' NullIfEmpty before being stored.
        Replacements = PanelReplacements.Show(
            Replacements.IfIsNull(New List(Of Replacement))
            ).NullIfEmpty
    End Sub

#End Region

End Class
End Namespace
