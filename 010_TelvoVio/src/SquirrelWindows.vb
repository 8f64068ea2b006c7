' Checks for and applies application updates through Squirrel's UpdateManager, pointed at the
' entry assembly's update location. UpdateApp tells the user how the available version compares
' with the running one, then starts UpdateAppAsync. TryDownloadInstallAndReestart waits on that
' same update and restarts the app when a new version was installed. UpdateAppAsync logs each step
' to SessionInformation, raises the shared NewVersionInstalled event and sets HasBeenUpdated, the
' flag the restart path reads.
Imports Sydadex
Imports ValmeZo
Imports Sydadex.Sql
Imports Squirrel

Public NotInheritable Class SquirrelWindows
    Implements ValmeZo.ISquirrelWindows

#Region "Properties"
    Public Property HasBeenUpdated As Boolean = False
#Region "Squirrel"
    'https://github.com/squirrel/Squirrel.Windows
    Public ReadOnly Property ReleaseLocation As String
        Get
            Return TryGetOnce(Function() EntryAssembly.UpdateLocation)
        End Get
    End Property
    Public ReadOnly Property CurrentlyInstalledVersion As Version Implements ValmeZo.ISquirrelWindows.CurrentlyInstalledVersion
            Get
            Return TryGetOnce(Function()
                                  ' The manager is disposed as soon as the version has been read;
                                  ' Nothing is returned when no installed version is reported.
                                  Using manually_check_updates = New UpdateManager(Me.ReleaseLocation)
                                      Dim current_version = manually_check_updates.CurrentlyInstalledVersion
                                      Return current_version?.Version
                                  End Using
                              End Function)
            End Get
    End Property
    Public Property UpdateVersion As Version Implements ValmeZo.ISquirrelWindows.UpdateVersion
#End Region
#End Region

#Region "Events"
    Public Shared Event NewVersionInstalled(ByVal newVersion As String)
#End Region

#Region "Methods"

    Public Sub UpdateApp() Implements ValmeZo.ISquirrelWindows.UpdateApp
        Dim SerachVersionError As Exception = Nothing
        Dim AvailableVersion = EntryAssembly.TryLastVersionAvaiable(EntryAssembly.AssemblyArchitecture, SerachVersionError)
        Dim CurrentVersion = EntryAssembly.ReleaseVersion

        ' The missing-version and non-Squirrel checks come before any comparison, so IsGreaterThan
        ' and IsOlderThan never receive Nothing.
        If CurrentVersion Is Nothing Then
            UserInteraction.Box(Language.Literals.CouldNotDetermineCurrentVersion)
        ElseIf AvailableVersion Is Nothing Then
            ' SerachVersionError, filled in by TryLastVersionAvaiable, is shown to explain why no
            ' version was found.
            UserInteraction.Box(Language.Literals.CouldNotDetermineIfExistsAnyUpdateAvailable, SerachVersionError)
        ElseIf Not EntryAssembly.IsSquirrelRelease Then
            UserInteraction.Box(String.Format(Language.Literals.LastVersionAvailableIsParameterAlthoughWillNotBeInstalledNowBecauseCurrentExecutionModeParameterBetweenParentheses, AvailableVersion.DisplayString, EntryAssembly.ReleaseMode.ToString))
        ElseIf AvailableVersion.IsGreaterThan(CurrentVersion) Then
            UserInteraction.Box(String.Format(Language.Literals.ExistsUpdateAvailableWillBeDownloadedAndInstalledAutomaticallyParenthesesUpdateColonParameter, AvailableVersion.DisplayString))
        ElseIf AvailableVersion.IsOlderThan(CurrentVersion) Then
            UserInteraction.Box(String.Format(Language.Literals.LastVersionAvailableIsParameterParenthesesCurrentVersionColonParameter, AvailableVersion.DisplayString, CurrentVersion.DisplayString))
        Else
            UserInteraction.Box(String.Format(Language.Literals.NotExistsAvailableUpdateParenthesesCurrentVersionColonParamether, CurrentVersion.DisplayString))
        End If

        ' This runs after every branch, including those saying nothing will be installed. The Task
        ' is not awaited, so this method returns before any download ends. UpdateAppAsync does
        ' nothing when the app is not a Squirrel release.
        EntryAssembly.SquirrelWindows.UpdateAppAsync()
    End Sub

    Public Shared Sub Startup()
        History.Read.OnStartup()
    End Sub
    Public Sub TryDownloadInstallAndReestart()
        Try
            ' Blocks the calling thread until the update finishes. Any exception raised by the
            ' wait or by the restart is caught and discarded.
            UpdateAppAsync.Wait()
            If HasBeenUpdated Then
                Dim fileName As String = Nothing
                Dim arguments As String = Nothing
                UpdateManager.RestartApp(fileName, arguments)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Async Function UpdateAppAsync() As Task Implements ISquirrelWindows.UpdateAppAsync
        If EntryAssembly.IsSquirrelRelease Then

            SessionInformation.Add(String.Format(Language.Literals.SearchForUpdatesParameterBetweenParentheses, ReleaseLocation))
            Using manually_check_updates = New UpdateManager(ReleaseLocation)
                SessionInformation.Add($"Initial Version:  {manually_check_updates.CurrentlyInstalledVersion}")
                ' When new_version is Nothing, version below is Nothing too, so the event is
                ' skipped and "No update" is logged.
                Dim new_version = Await [Try](Function() manually_check_updates.UpdateApp(), Nothing)

                Dim version = new_version?.Version.Version.DisplayString
                ' HasBeenUpdated is set only here, after the event has been raised with the new
                ' version's display string.
                If Not version.IsNullOrEmpty Then
                    RaiseEvent NewVersionInstalled(version)
                    Me.HasBeenUpdated = True
                End If
                SessionInformation.Add($"Update Version: {version.IfIsNull("No update")}")
            End Using
        End If
    End Function
#End Region

End Class
