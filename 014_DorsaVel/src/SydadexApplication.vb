' An abstract WPF application base builds theme colour resources from the entry assembly in its
' constructor, loads a product-specific theme library and hooks unhandled exceptions. Subclasses
' supply the main window through NewMainWindow, and CreateMainWindow wires its Closed event to
' shut down, because ShutdownMode is explicit. Shared helpers work with other running instances
' through Instances: they lock the current document's file, activate an instance that already has
' a location open, and close this one when another exists. Dispatcher and app-domain exceptions go
' to one routine that shows a box for the first, logs a few more and shuts down once none are
' pending.
Imports System.Reflection
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Threading
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel.Paneles
Imports DevExpress.Xpf.Core


Public MustInherit Class SydadexApplication
  Inherits Application

  ''' <summary>
  ''' Captured once, when the instance is constructed.
  ''' </summary>
  Private _CreationDatetime As Date = Date.Now

  MustOverride Function NewMainWindow() As Window

  MustOverride Function Icono() As ImageSource

  Friend Shared DifColor As New NamedColor("#002B6582")

  ''' <summary>
  ''' Returns Nothing when the running application is not an SydadexApplication.
  ''' </summary>
  Public Shared Shadows ReadOnly Property Current As SydadexApplication
    Get
      ' Shadows Application.Current and returns Nothing for any other Application type instead of
      ' failing a cast.
      If TypeOf Application.Current Is SydadexApplication Then
        Return Application.Current
      Else
        Return Nothing
      End If
    End Get
  End Property

  Public Overridable ReadOnly Property IsAnyDocumentOpened As Boolean
    Get
      Return TypeOf MainWindow Is MainWindowBase AndAlso DirectCast(MainWindow, MainWindowBase).IsAnyDocumentOpened
    End Get
  End Property

  Public ReadOnly Property CreationDatetime As Date
    Get
      Return _CreationDatetime
    End Get
  End Property

  Public Sub New()

    ' GetEntryAssembly can return Nothing, hence the fallback to EntryAssembly.Assembly.
    Dim entry = Assembly.GetEntryAssembly
    If entry Is Nothing Then
      entry = EntryAssembly.Assembly
    End If
    Dim mainColor = entry.MainColor.ToMediaColor()
    Dim mainBrush = New SolidColorBrush(mainColor)
    ' The hover colour is the main colour with DifColor subtracted; both brushes are frozen, so
    ' they are immutable and shareable across threads.
    Dim mainHover = New SolidColorBrush(mainColor.Subtract(DifColor.ToMediaColor))

    mainBrush.Freeze()
    mainHover.Freeze()

    Resources.Add("Theme.MainColor", mainColor)
    Resources.Add("Theme.MainColorBrush", mainBrush)

    Resources.Add("Theme.MainColorHover", mainHover.Color)
    Resources.Add("Theme.MainColorHoverBrush", mainHover)
    Resources.MergedDictionaries.Add(New ResourceDictionary With {.Source = New Uri("pack://application:,,,/DorsaVel;component/Themes/DialogStyles.xaml", UriKind.Absolute)})

    ' Outside tests, LoadTheme throws when the library is missing, so construction fails at this
    ' point.
    Dim chosenTheme = LoadTheme(entry.Product)

    Theme.RegisterTheme(chosenTheme)
    DevExpress.Xpf.Core.ApplicationThemeHelper.ApplicationThemeName = chosenTheme.Name
    DevExpress.Xpf.Core.ApplicationThemeHelper.UpdateApplicationThemeName()

    DevExpress.Xpf.Bars.BarManager.CheckBarItemNames = False

    ' The application ends only through explicit Shutdown calls, as in OnMainWindowClosed and
    ' NotifyExceptionAndCloseApplication; closing the last window alone keeps the process running.
    Me.ShutdownMode = ShutdownMode.OnExplicitShutdown

    ' This handler catches exceptions from non-dispatcher threads; dispatcher exceptions go
    ' through Application_UnhandledExceptions instead.
    AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf Domain_UnhandledExceptions

    MindFusion.Licensing.LicenseManager.AddLicense("YOUR_MINDFUSION_LICENSE_KEY")

  End Sub

  ''' <summary>
  ''' Does nothing during tests. Unlocks the previous location before recording the new one, then
  ''' locks the new file; passing Nothing means no document is open, and the process exits if
  ''' another instance is running.
  ''' </summary>
  Public Shared Sub SetCurrentDocument(doc As ISaveable)

    If CurrentDomain.IsTesting Then Exit Sub

    Dim location As IReadableFileLocation
    location = If(doc IsNot Nothing, doc.ActualLocation, Nothing)

    Instances.Current.Location.UnLockFileIfIsLocal()
    Instances.Current.Location = location

    If doc Is Nothing Then
      CloseCurrentApplicationIfOtherOpened()
    Else
      If location IsNot Nothing Then
        location.LockFileIfIsLocal()
      End If
    End If

  End Sub

  Protected Overridable Sub OnMainWindowClosed(sender As Object, e As EventArgs)

    ' Records the close in the session log before shutting down.
    ValmeZo.SessionEntity.Current.AddAction(New ValmeZo.SessionActionEntity(SessionActionType.CloseAppMainWindow, Nothing))

    Me.Shutdown()

  End Sub

  ''' <summary>
  ''' Runs two passes: first VentanaBase windows, then every remaining window with content. Ordering
  ''' by IsActive puts inactive windows (False) first, so the active window closes last. A window
  ''' that stays open stops the whole sequence.
  ''' </summary>
  Public Shared Sub CloseAllWindowsInAOrderedWay()

    For Each w As Window In (From win As Object In Application.Current.Windows
                             Select wnd = DirectCast(win, Window)
                             Where TypeOf wnd Is VentanaBase
                             Order By wnd.IsActive)

      If CloseWindow(w) Then
        Continue For
      Else
        Exit Sub
      End If

    Next

    For Each w As Window In (From win As Object In Application.Current.Windows
                             Select wnd = DirectCast(win, Window)
                             Where wnd.Content IsNot Nothing
                             Order By wnd.IsActive)

      If CloseWindow(w) Then
        Continue For
      Else
        Exit Sub
      End If

    Next

  End Sub

  Private Shared Function CloseWindow(targetWindow As Window) As Boolean

    targetWindow.Close()

    ' Close can be cancelled, so success is judged by whether the window has left
    ' Application.Windows.
    Return Not Application.Current.Windows.Contains(targetWindow)

  End Function

  Public Function CreateMainWindow() As Window

    MainWindow = NewMainWindow()
    AddHandler MainWindow.Closed, AddressOf OnMainWindowClosed

    Return MainWindow

  End Function

  Public Shared ReadOnly Property ThemeName As String
    Get
      Return DevExpress.Xpf.Core.ApplicationThemeHelper.ApplicationThemeName
    End Get
  End Property

  Public Shared Function TryActivateExistingInstance(activeLocation As IFileLocation) As Boolean

    Dim instance = Instances.Find(activeLocation)
    If instance IsNot Nothing Then
      Try
        ' A failure to activate the other process by id is reported as False instead of being
        ' thrown.
        AppActivate(instance.ProcessId)

        Return True
      Catch ex As Exception
        Return False
      End Try
    Else
      Return False
    End If

  End Function

  Public Shared Sub CloseCurrentApplicationIfOtherOpened()


    ' Picks the last of the other instances, if there are any.
    Dim instance = Instances.Others.LastOrDefault

    If instance IsNot Nothing Then

      CoreModule.Try(Sub()
                       AppActivate(instance.ProcessId)
                     End Sub)

      Current.Shutdown()

    End If

  End Sub

  Public ReadOnly Property IsCrashing As Boolean
    Get
      ' True while NotifyExceptionAndCloseApplication is still handling at least one exception.
      Return Me.ExceptionsPendingToNotify.Count > 0
    End Get
  End Property

  Private ExceptionsNotified As Integer
  Private ExceptionsPendingToNotify As New List(Of Exception)
  Private Sub Application_UnhandledExceptions(sender As Object, e As DispatcherUnhandledExceptionEventArgs) Handles Me.DispatcherUnhandledException

    ' Marks the dispatcher exception as handled so the dispatcher does not rethrow it.
    e.Handled = True
    Me.NotifyExceptionAndCloseApplication(e.Exception)

  End Sub

  'Current domain unhandled exception:
  Private Sub Domain_UnhandledExceptions(sender As Object, e As UnhandledExceptionEventArgs)

    Me.NotifyExceptionAndCloseApplication(DirectCast(e.ExceptionObject, Exception))

  End Sub

  Private Sub NotifyExceptionAndCloseApplication(ex As Exception)

    Me.ExceptionsPendingToNotify.Add(ex)
    ' The count before the increment chooses the path: the first exception (count 0) shows the
    ' box, the 2nd to 4th are only logged (count 2 to 4 is below 5), and later ones are neither
    ' shown nor logged.
    Dim firstException = Me.ExceptionsNotified = 0
    Me.ExceptionsNotified += 1

    Try
      If firstException Then
        UserInteraction.Box(Common.Language.Literals.AnErrorOccurredInTheApplicationAndWillNowClose, ex)
      ElseIf ExceptionsNotified < 5 Then
        ex.LogException
      End If

    Finally
      ' Finally removes the exception even if the box throws; shutdown waits until no other
      ' exception is still being shown, for example one raised while the first box is open.
      Me.ExceptionsPendingToNotify.Remove(ex)
      If Me.ExceptionsPendingToNotify.Count = 0 Then Me.Shutdown()
    End Try

  End Sub

  Protected Sub BeforeShutDown(sender As Object, e As ExitEventArgs) Handles Me.Exit

    ' Handles Exit and calls Instances.SaveOthers before the process ends.
    Instances.SaveOthers()

  End Sub


  Friend Shared Function LoadTheme(product As SydadexProducts) As Theme

    Dim dllName = "SydadexWhite"
    Dim dllDir = AppDomain.CurrentDomain.BaseDirectory.ToDirectoryInfo
    ' For example, product P loads Sydadex.Themes.SydadexWhite.P.dll from the base directory.
    Dim dllFile = dllDir?.Combine($"Sydadex.Themes.{dllName}.{product.ToString}.dll")

    ' The theme keeps dllName as its name but takes its AssemblyName from the loaded file; under
    ' testing, a missing file makes the function return Nothing.
    If dllFile?.Exists Then

      Dim loadedTheme = New Theme(dllName)
      Dim dll = Reflection.Assembly.LoadFile(dllFile.FullName)
      loadedTheme.AssemblyName = dll.GetName.Name

      Return loadedTheme

    ElseIf Not CurrentDomain.IsTesting Then

      Throw New DllNotFoundException($"{Common.Language.Literals.TheColorThemeLibraryWasNotFoundColon} {dllFile.FullName}")

    End If

  End Function

End Class
