' Manages several main windows for one process and shuts down through the base class only when the
' last of them closes. Application.MainWindow is switched to whichever window was activated last.
' At startup it merges two resource dictionaries, starts watching for deletion of the lock file,
' and shows the first window. Each deletion is taken as a start attempt by another instance: the
' queued attempts are read on the dispatcher, each one with parameters opens or activates a
' window, and the file is then saved back with the watcher paused.
Option Compare Text
Imports BellaLin.View
Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Media.Imaging
Imports System.Windows.Threading
Imports BellaLin.Models
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.InstanceAttempt
Imports DorsaVel.Reports

Partial Public Class Application : Inherits SydadexApplication

    ''' <summary>
    ''' Runs once before the type is first used, so the column view-model factory and the column
    ''' format and data input panel modules are registered before any window builds its panels.
    ''' </summary>
    Shared Sub New()
        MetodosColumnas.RegisterViewModelsConstructor(Of SydadexQueryColumnCollection)(Function(cols As QueryColumnCollection) New SydadexQueryColumnViewModelCollection(DirectCast(cols, SydadexQueryColumnCollection)))
        PanelColumnProperties.RegisterModule(VistasPropiedadesColumna.ColumnFormat, Function(col, query) New PanelSydadexColumnStyleModule(DirectCast(col, SydadexQueryColumn)))
        PanelColumnProperties.RegisterModule(VistasPropiedadesColumna.DataInput, Function(col, query) New PanelColumnDataInputModule(DirectCast(col, SydadexQueryColumn)))
        RegisterCustomSaveAsInRegisteredServer(Of Dashboard)(AddressOf PanelSaveReportInRegisteredServer.SaveDashboardInRegisteredServer)
        DataPanel.DefaultGaugeType = VelocimetroFactory.DefaultEstyleType

        RecentCatalog.LoadPreferedCatalogLanguages()
    End Sub

    Public Overrides ReadOnly Property IsAnyDocumentOpened As Boolean
        Get
            Return MainWindowList.Any(Function(mw) mw.IsAnyDocumentOpened)
        End Get
    End Property

    ''' <summary>
    ''' Created disabled; OnStartup sets its filter and path before enabling it.
    ''' </summary>
    Private WithEvents NewInstanceAttemptsFileWatcher As New IO.FileSystemWatcher With {.EnableRaisingEvents = False}
    Private MainWindowList As New List(Of MainWindow)
    ''' <summary>
    ''' True while the dispatcher handler writes the lock file back, so deletions caused by that
    ''' write do not start another round.
    ''' </summary>
    Private UnlockingFile As Boolean

    ''' <remarks>Cambiamos el Application.Mainwindow cuando la ventana activa varía. El objetivo es que cuando 
    ''' la ventana principal abre una pestaña en lugar de nueva ventana, la barra de subprocesos sea única y se 
    ''' registre bien quien es ForegroundProcess</remarks>
    Private Sub CambiarMainWindow(mw As Window)
        If Me.MainWindow IsNot mw Then
            Me.MainWindow = mw
        End If
    End Sub

    Public Overloads Function NewMainWindow(ParamArray params As String()) As MainWindow
        Dim wnd As New MainWindow(params)
        RegisterMainWindow(wnd)
        Return wnd
    End Function

    Private Sub RegisterMainWindow(w As MainWindow)
        ' Only windows registered after the first one get the Closed handler here.
        If MainWindowList.Count <> 0 Then
            AddHandler w.Closed, AddressOf OnMainWindowClosed
        End If
        AddHandler w.Activated, AddressOf OnMainWindowActivated
        MainWindowList.Add(w)
    End Sub

    Public Sub AbrirNuevaMainWindow(ParamArray params As String())
        ' The last argument is used as the locator; a window already showing that report is
        ' activated instead of opening a second one.
        If Not ActivaWindowExistente(params?.Last) Then
            NewMainWindow(params).Show()
        End If
    End Sub

    Public Sub AbrirNuevaMainWindow(inf As Dashboard)
        Dim wnd As New MainWindow(inf)
        RegisterMainWindow(wnd)
        ' The window is registered at once but shown later, at Render priority.
        Dispatcher.BeginInvoke(Sub() wnd.Show(), DispatcherPriority.Render)
    End Sub

    Public Function ActivaWindowExistente(localizator As String) As Boolean
        ' Windows with no opened report are skipped, and the first match wins.
        Dim wnd = MainWindowList.Where(Function(w) w.OpenedPath() IsNot Nothing AndAlso w.OpenedPath().Localizator = localizator).FirstOrDefault()
        If wnd IsNot Nothing Then
            wnd.Activate()
            Return True
        End If
        Return False
    End Function

    Private Sub OnMainWindowActivated(sender As Object, e As EventArgs)
        CambiarMainWindow(sender)
    End Sub

    Protected Overrides Sub OnMainWindowClosed(sender As Object, e As EventArgs)
        Dim mw = DirectCast(sender, MainWindow)
        ' With two windows open, closing one only removes it from the list; the base shutdown
        ' logic runs only once the list is empty.
        MainWindowList.Remove(mw)
        RemoveHandler mw.Activated, AddressOf OnMainWindowActivated

        If MainWindowList.Count = 0 Then
            MyBase.OnMainWindowClosed(sender, e)
        End If
    End Sub

    Protected Overrides Sub OnStartup(ByVal e As System.Windows.StartupEventArgs)
        MyBase.OnStartup(e)
        LoadResources()
        NewInstanceAttemptsFileWatcher.Filter = LockFile.Name
        NewInstanceAttemptsFileWatcher.Path = LockFile.DirectoryName
        ' Only file name changes such as creation, deletion or rename are reported for the lock
        ' file.
        NewInstanceAttemptsFileWatcher.NotifyFilter = IO.NotifyFilters.FileName
        NewInstanceAttemptsFileWatcher.EnableRaisingEvents = True
        CreateMainWindow().Show()
    End Sub

    Friend Shared Function AppResources() As IEnumerable(Of ResourceDictionary)
        Return New ResourceDictionary() {
            New ResourceDictionary With {
                .Source = New Uri("pack://application:,,,/BellaLin;component/View/Themes/ChartPredefinedPaletteTemplate.xaml")
            },
            New ResourceDictionary With {
                .Source = New Uri("pack://application:,,,/BellaLin;component/View/Themes/PanelResources.xaml")
            }
        }
    End Function

    Friend Sub LoadResources()
        AppResources().ForEach(Sub(res) Me.Resources.MergedDictionaries.Add(res))
    End Sub

    Public Overrides Function NewMainWindow() As Window
        ' GetCommandLineArgs puts the executable path first, so with no arguments that path
        ' becomes the last element used as the locator.
        Return NewMainWindow(Environment.GetCommandLineArgs)
    End Function

    Public Overrides Function Icono() As ImageSource
        Return BitmapFrame.Create(New Uri(String.Format("pack://application:,,,/BellaLin;component/Resources/sydadex_rojo.ico")))
    End Function

    Private Sub OnNewInstanceAttempt() Handles NewInstanceAttemptsFileWatcher.Deleted
        If Not UnlockingFile Then
            ' Watcher events come on a thread-pool thread, so the work is moved to the UI
            ' dispatcher.
            Dispatcher.BeginInvoke(Sub()
                                       Dim attempts = LockFileAndRead()

                                       If Not attempts.IsNullOrEmpty Then
                                           Try
                                               ' Brings this process to the foreground; a failure
                                               ' is ignored so the attempts are still handled.
                                               AppActivate(Process.GetCurrentProcess().Id)
                                           Catch
                                           End Try
                                           ' The loop walks a copy because it removes each attempt
                                           ' from the list; attempts without parameters are
                                           ' dropped without opening a window.
                                           For Each instance In attempts.ToList
                                               If Not instance.Parameters.IsNullOrEmpty Then
                                                   AbrirNuevaMainWindow(instance.Parameters.ToArray)
                                               End If
                                               attempts.Remove(instance)
                                           Next
                                       End If
                                       ' The flag and the disabled watcher together keep the
                                       ' handler's own rewrite of the file from being read as a
                                       ' new attempt.
                                       UnlockingFile = True

                                       NewInstanceAttemptsFileWatcher.EnableRaisingEvents = False
                                       SaveAndUnlockFile()
                                       NewInstanceAttemptsFileWatcher.EnableRaisingEvents = True
                                       UnlockingFile = False
                                   End Sub)
        End If
    End Sub

    Private Sub Application_LoadCompleted(sender As Object, e As System.Windows.Navigation.NavigationEventArgs) Handles Me.LoadCompleted
        SessionInformation.Add(Common.Language.Literals.ApplicationLoadCompleted)
    End Sub

    Friend ReadOnly Property Info As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
        <DebuggerHidden()>
        Get
            ' A new AssemblyInfo for the executing assembly is built on every read.
            Return New Global.Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(System.Reflection.Assembly.GetExecutingAssembly())
        End Get
    End Property
End Class

