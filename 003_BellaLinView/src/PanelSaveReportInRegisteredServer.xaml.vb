' Lets the user pick a registered server, a folder and a file name, then saves a dashboard there.
' The constructor selects the server that already holds the dashboard's definition, builds the
' filtered server list, and preselects that definition, whose setter splits it into FileName and
' FilePath. Tree selections feed the same setter. GuardarCambios validates the input and asks
' before replacing or moving, then either builds a chain of definitions and saves through the
' dashboard on a Sydadex server, or saves to a plain file location. Option Compare Text makes the
' = string comparisons in this file case-insensitive.
Option Compare Text

Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel
Imports DorsaVel.Paneles
Imports Sydadex.Sql
Imports DevExpress.Xpf.Ribbon

Partial Public Class PanelSaveReportInRegisteredServer
    Inherits PanelBase


    ''' <summary>
    ''' Starts on the server and folder the dashboard came from, and follows changes of the
    ''' configured servers.
    ''' </summary>
    Public Sub New(dashboard As Dashboard)
        MyBase.New(Common.Language.Literals.SaveToServer)
        InitializeComponent()
        Me.Dashboard = dashboard
        ' Yields Nothing when the dashboard has no definition or no configured server contains it,
        ' so no server starts selected.
        OriginalServer = Common.Config.Common.Servers.FirstOrDefault(Function(s) dashboard.ReportDefinition IsNot Nothing AndAlso s.ContainsReport(dashboard.ReportDefinition))
        SelectedServer = OriginalServer
        ' SelectedServer is set first so UpdateServers can look it up again in the filtered list;
        ' a server that fails the filter ends up deselected.
        UpdateServers()
        ' Set after the server so the setter fills FileName and FilePath from the dashboard's
        ' current definition.
        SelectedReportDefinition = dashboard.ReportDefinition
        AddHandler CommonConfiguration.ConfigurationChanged, AddressOf OnCommonConfigurationChanged
        DataContext = New Clon(Me)
    End Sub

    Private Sub OnCommonConfigurationChanged()
        UpdateServers()
        Me.NotifySomePropertiesMightHaveChanged()
    End Sub

    Private _SelectedServer As RegisteredServer
    Public Property SelectedServer As RegisteredServer
        Get
            Return _SelectedServer
        End Get
        Set(value As RegisteredServer)
            _SelectedServer = value
            ' The server's folders and reports are shown to choose where to save.
            Carpetas.Mostrar(Nothing, value?.Reports)
        End Set
    End Property

    ''' <summary>A folder or report picked on the server is where the dashboard is saved.</summary>
    Private Sub OnServerItemSelected(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object))
        ' A query-report node supplies its definition directly. Otherwise a server-item node
        ' counts only if its item is a ReportDefinition, and any other node clears the selection.
        SelectedReportDefinition = If(TryCast(e.NewValue, Wpf.Controls.NodosQueryReportDefinitions)?.ReportDefinition, TryCast(TryCast(e.NewValue, Wpf.Controls.NodoServerItemBase)?.ServerItem, ReportDefinition))
        Me.NotifySomePropertiesMightHaveChanged()
    End Sub

    Private _SelectedReportDefinition As ReportDefinition

    Public Property SelectedReportDefinition As ReportDefinition
        Get
            Return _SelectedReportDefinition
        End Get
        Set(value As ReportDefinition)
            _SelectedReportDefinition = value
            ' Picking a file takes its name and moves to its parent folder. Picking a folder keeps
            ' the typed FileName. Either way FilePath becomes the folder's FullPath, and it is
            ' Nothing when there is no parent.
            If _SelectedReportDefinition IsNot Nothing Then
                Dim repDef = _SelectedReportDefinition
                If Not repDef.IsDirectory Then
                    FileName = (CType(repDef, ServerFileDefinition)).FileName
                    repDef = CType(CType(repDef, ServerFileDefinition).Parent, ReportDefinition)
                End If
                FilePath = CType(repDef, ServerFileDefinition)?.FullPath
            Else
                ' Deselecting clears only the folder, so a typed file name survives.
                FilePath = Nothing
            End If
        End Set
    End Property

    Private _AvailableServers As IEnumerable(Of RegisteredServer)

    Public Property AvailableServers As IEnumerable(Of RegisteredServer)
        Get
            Return _AvailableServers
        End Get
        Set(value As IEnumerable(Of RegisteredServer))
            _AvailableServers = value
        End Set
    End Property


    Private _FileName As String

    Public Property FileName As String
        Get
            Return _FileName
        End Get
        Set(value As String)
            _FileName = value
        End Set
    End Property

    Private _FilePath As String

    Public Property FilePath As String
        Get
            Return _FilePath
        End Get
        Set(value As String)
            _FilePath = value
        End Set
    End Property

    Private ReadOnly OriginalServer As RegisteredServer

    Private ReadOnly Dashboard As Dashboard

    Public Function FullSelectedPath() As String
        ' Example: FileName "Summary" that matches no pattern and FilePath "Shared" give
        ' "Shared/Summary" plus the default extension. An empty FilePath gives just the file name.
        Dim file = If(FileName.MatchWildCards(Dashboard.Extension.Patterns),
            FileName,
            FileName & Dashboard.Extension.DefaultExtension)
        If FilePath.IsNullOrEmpty Then Return file
        Return $"{FilePath}/{file}"
    End Function

    Public Function DirectoryLocation As IDirectoryLocation
        ' Needs a selected server; FilePath is combined onto that server's root directory.
        Return SelectedServer.DirectoryLocation.CombineDirectory(FilePath)
    End Function

    Public Function FileLocation As IFileLocation
        ' By the time GuardarCambios calls this, FileName already carries the default extension.
        Return DirectoryLocation.Combine(FileName)
    End Function

    Private Sub UpdateServers()
        Dim selSrv = SelectedServer
        AvailableServers = New GenericCollectionView(Of RegisteredServer)(Common.Config.Common.Servers) With
             {
                .Filter =
                    Function(sr) sr.AllowFilePublication OrElse
                                 (sr.IsSydadexServer AndAlso sr.Reports.AllItems.Any(
                                    Function(rep) Not CType(rep, ReportDefinition).IsReadOnly))
             }
        ' The previous server is looked up again by name in the rebuilt view. If it was filtered
        ' out or removed, SelectedServer becomes Nothing.
        If selSrv IsNot Nothing Then
            SelectedServer = AvailableServers.FirstOrDefault(Function(s) s.Name = selSrv?.Name)

        End If
    End Sub

    Private Function NewReportDefinitionForServer() As ReportDefinition
        Dim newDef As ReportDefinition = Nothing
        ' Backslashes become '/', and each non-empty segment becomes a definition set as the only
        ' item of the one before it. For "Shared/Summary.ext", "Shared" holds "Summary.ext", and
        ' the leaf is returned.
        For Each segment In FullSelectedPath.EmptyIfNull.ReplaceWindowsSlashesForWebSlashes.Split("/").SkipNulls
            If Not segment.IsNullOrEmpty Then
                Dim def As New ReportDefinition
                def.Name = segment
                If newDef IsNot Nothing Then
                    newDef.Items = {def}

                End If
                newDef = def
            End If
        Next
        ' Only the leaf gets a FileName and the server's SaveReportUrl.
        newDef.FileName = newDef.Name
        newDef.SaveUrl = SelectedServer.ServerUri.SydadexServerDeUri.SaveReportUrl
        Return newDef
    End Function

    Public Overrides Function GuardarCambios() As Boolean
        If FileName.IsNullOrEmpty Then
            UserInteraction.Box(Common.Language.Literals.YouMustSpecifyFileName)
            Return False
        End If
        ' The extension is appended here so the later path, the location and the replace prompt
        ' all use the final name.
        If Not FileName.MatchWildCards(Dashboard.Extension.Patterns) Then
            FileName &= Dashboard.Extension.DefaultExtension
        End If
        Dim askedWantToMove As Boolean
        If SelectedServer Is Nothing Then
            UserInteraction.Box(Common.Language.Literals.SelectLocation)
            Return False
        End If
        ' Asks about replacing only when an existing report or file at the target has a different
        ' locator than the dashboard's own, so saving over itself asks nothing.
        If SelectedServer.IsSydadexServer Then
            Dim fullSelDef = SelectedServer.Reports?.AllReports.FirstOrDefault(Function(rep) CType(rep, ReportDefinition).FullPath.EsEquivalente(FullSelectedPath))
            askedWantToMove = fullSelDef IsNot Nothing AndAlso Not fullSelDef.Localizator.EsEquivalente(Dashboard?.ReportDefinition?.Localizator)

        Else
            Dim fileLoc = FileLocation()
            askedWantToMove = If(fileLoc.Exists, Not fileLoc.Localizator.EsEquivalente(Dashboard?.ReportDefinition?.Localizator), False)
        End If

        If askedWantToMove AndAlso Not UserInteraction.WarningQuestion(String.Format(Common.Language.Literals.ParameterAlreadyExistsAskWantReplaceIt, FullSelectedPath)) Then Return False

        If SelectedServer.IsSydadexServer Then
            Dim newRepDef = NewReportDefinitionForServer()
            ' The move question is asked only within the same server instance, compared by
            ' reference. Cancel aborts, No (a copy) renews the Guid before saving, and Yes keeps it.
            Dim askIfWantMove = Not Dashboard.ReportDefinition?.FullPath.EsEquivalente(newRepDef.FullPath)
            Dim mismoServidor = OriginalServer Is SelectedServer
            If askIfWantMove AndAlso mismoServidor Then
                Dim sb As New Text.StringBuilder()
                sb.AppendLine(String.Format(Common.Language.Literals.AskWantToMoveTheDocumentToParameterBetweenQuotes, FullSelectedPath).EmptyLine(1))
                sb.AppendLine(Common.Language.Literals.OtherwiseACopyOfTheDocumentWillBeCreated)
                Dim respuesta = UserInteraction.PreguntaCancelable(sb.ToString)
                Select Case respuesta
                    Case QuestionResult.Cancel
                        Return False
                    Case QuestionResult.No
                        Dashboard.RenewGuid()
                End Select
            End If


            ' The dashboard saves with the newly built definition attached.
            Dashboard.ReportDefinition = newRepDef
            If Dashboard.Save Then
                SelectedServer.RefreshServerItemsAndSave(RegisteredServerItemKind.Report)
                ' After the refresh, the server's own entry with the dashboard's Guid replaces the
                ' built chain. A renewed Guid makes this find the copy rather than the original,
                ' and no match leaves Nothing.
                Dashboard.ReportDefinition =
                    CType(SelectedServer.Reports.AllReports.FirstOrDefault(Function(rep) rep.Guid = Dashboard.Guid), ReportDefinition)
                Return True
            Else
                Return False
            End If
        Else
            ' Plain file servers save straight to the combined directory and file name.
            Return Dashboard.SaveAs(FileLocation)
        End If
    End Function

    Public Shared Function SaveDashboardInRegisteredServer(dashboard As Dashboard) As Boolean
        ' Returns whatever VentanaBase.MostrarVentana returns for the dialog.
        Return VentanaBase.MostrarVentana(New PanelSaveReportInRegisteredServer(dashboard))
    End Function

End Class
