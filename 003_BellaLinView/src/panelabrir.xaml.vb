' Backs the open-file panel, where the recent list, the file dialog and the registered-server
' picker each open a dashboard or a job through the AppViewModel passed to EstablecerDataContext.
' That method must run first, since every open path uses _viewModel. Recent entries and server
' reports share OpenDashboard, which ties each load to a panel token, activates a window already
' showing the report, and closes the panel only after handing the dashboard over. The server list
' is reloaded whenever the common configuration changes.
Imports System.IO
Imports System.Windows.Input
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Paneles
Imports BellaLin.Models
Imports DorsaVel.Controls

Partial Public Class PanelAbrir
    Inherits PanelArchivo
    Implements IOpenPanel(Of AnalysisRecentFile)

    Private _viewModel As AppViewModel
    Public Sub EstablecerDataContext(ByVal viewModel As AppViewModel)
        _viewModel = viewModel
        Me.RecentFileCollection = AnalysisUserProperties.Singleton.RecentFiles
        Me.DataContext = New Clon(Me)
        ' Keeps RegisteredServers in step with the common configuration through
        ' OnCommonConfigurationChanged.
        AddHandler CommonConfiguration.ConfigurationChanged, AddressOf OnCommonConfigurationChanged
        ExtensionesDePanelAbrir.RegisterLoadedEvent(Of AnalysisRecentFile)(Me)
    End Sub

    Public Property RecentFileCollection As RecentFileCollection(Of AnalysisRecentFile) Implements IOpenPanel(Of AnalysisRecentFile).RecentFileCollection
    Public Property AbrirRecienteCommand As New Comando(AddressOf AbrirReciente) Implements IPanelAbrir.AbrirRecienteCommand
    Public Property AbrirCommand As New Comando(AddressOf Abrir)
    Public Property AdministrarServidoresCommand As New Comando(AddressOf AdministrarServidores)
    Public Property RegisteredServers As IEnumerable(Of RegisteredServer) = Config.Common.Servers

    Private Async Sub AbrirReciente(ByVal reciente As Object)
        Await OpenRecentDashboard(CType(reciente, AnalysisRecentFile), _viewModel, Me)
    End Sub

    Public Sub Abrir()
        With New OpenFileDialogOptions
            .Extensions = {FileExtensions.rep, FileExtensions.job}
            Dim file = OpenFileDialog.SelectFile(.Self)
            If file IsNot Nothing Then
                ' A .rep file is loaded synchronously and the panel closes before the dashboard is
                ' opened, with no token or existing-window check as in OpenDashboard.
                If file.FileExtension = FileExtensions.rep Then
                    Dim dash = ObviDex.Dashboard.Abrir(file.ToFileLocation.ToReportDefinition)
                    RaiseCerrarArchivo()
                    _viewModel.OpenDashboard(dash)
                ElseIf file.FileExtension = FileExtensions.job Then
                    _viewModel.OpenJob(file)
                Else
                    Throw New NotImplementedException
                End If
            End If
        End With
    End Sub

    Public Sub AdministrarServidores()
        PanelGlobalOptions.Show(PanelGlobalOptionsViews.RegisteredServers)
    End Sub

    Friend Sub OnCommonConfigurationChanged(sender As Object, e As EventArgs)
        RegisteredServers = Config.Common.Servers
        ' Needed so bindings reread RegisteredServers, an auto-property that raises no change
        ' notice of its own.
        NotifySomePropertiesMightHaveChanged()
    End Sub

    ''' <summary>The reports of the server chosen are shown to open one.</summary>
    Private Sub OnRegisteredServerSelected(sender As Object, e As SelectionChangedEventArgs)
        ' When nothing is selected, or the item is not a RegisteredServer, the null-conditional
        ' passes Nothing as the report list.
        ControlItemsServidorRegistrado.Mostrar(Nothing, TryCast(CType(sender, ComboBox).SelectedItem, RegisteredServer)?.Reports)
    End Sub

    Private Async Sub ControlItemsServidorRegistrado_Open(serverItem As IFileDefinition)
        ' Directory entries are ignored, so only a concrete report starts a load.
        If TypeOf serverItem Is ReportDefinition AndAlso Not serverItem.Cast(Of ReportDefinition)().IsDirectory Then
            Await OpenDashboard(CType(serverItem, ReportDefinition), _viewModel, Me)
        End If
    End Sub

    Friend Shared Async Function OpenRecentDashboard(ByVal reciente As AnalysisRecentFile, ByVal viewModel As AppViewModel, ByVal panel As PanelArchivo) As Task
        ' A job opens from its file location; any other entry is read as a report definition.
        If reciente.IsJob Then
            viewModel.OpenJob(reciente.Location.Localizator.ToFileInfo)
            Exit Function
        End If
        Await OpenDashboard(reciente.Location.Cast(Of IFileLocation)().ToReportDefinition, viewModel, panel)
    End Function

    Private Shared Async Function OpenDashboard(ByVal reportDefinition As ReportDefinition, ByVal viewModel As AppViewModel, ByVal panel As PanelArchivo) As Task
        ' The token is checked after the await and in the handlers, so a cancelled load opens
        ' nothing, shows no error and leaves the cursor alone.
        Dim cancelToken = CancelarYNuevoToken(panel)
        Try
            Mouse.OverrideCursor = Cursors.AppStarting
            ' An already open window is activated instead, and Finally still clears the cursor.
            If My.Application.ActivaWindowExistente(reportDefinition.Localizator) Then Exit Function
            Dim dash = Await ObviDex.Dashboard.AbrirAsync(reportDefinition, cancelToken)
            ' The load can be cancelled while awaited; its result is then dropped.
            If cancelToken.IsCancellationRequested Then Exit Function
            viewModel.OpenDashboard(dash)
            panel.RaiseCerrarArchivo()
        Catch ex As DeleteRecentPetitionException
            UserInteraction.Box(ex.Message)
        Catch ex As Exception
            ' Exceptions with an empty message are swallowed without a message box.
            If Not cancelToken.IsCancellationRequested AndAlso Not String.IsNullOrEmpty(ex.Message) Then UserInteraction.Box(Literals.CouldNotOpenTheDocument, ex)
        Finally
            If Not cancelToken.IsCancellationRequested Then Mouse.OverrideCursor = Nothing
        End Try
    End Function
End Class
