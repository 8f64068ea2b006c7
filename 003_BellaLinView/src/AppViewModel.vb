Imports System.ComponentModel
Imports ValmeZo
Imports BellaLin.Models
Imports DorsaVel

''' <summary>
''' The model of a main window: the one dashboard it shows and the report selected in it. A
''' dashboard opened while one is shown opens in a window of its own.
''' </summary>
Public Class AppViewModel
    Implements INotifyPropertyChanged

    Private ReadOnly Window As MainWindow

    Public Sub New(window As MainWindow, dashboard As Dashboard)
        Me.Window = window
        OpenDashboard(dashboard)
    End Sub

    ''' <summary>
    ''' With the program's command line: its last argument, when it is not the program itself,
    ''' is the document to open.
    ''' </summary>
    Public Sub New(window As MainWindow, args As String())
        Me.Window = window
        Dim path = args?.LastOrDefault
        If path Is Nothing OrElse path.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) Then Exit Sub
        If IO.Path.GetExtension(path).Equals("." & FileExtensions.job.ToString, StringComparison.OrdinalIgnoreCase) Then
            OpenJob(New IO.FileInfo(path))
        Else
            UserInteraction.TryHandlingErrorMessages(Sub() OpenDashboard(Dashboard.Abrir(path)))
        End If
    End Sub

    Private _Dashboard As Dashboard
    Public ReadOnly Property Dashboard As Dashboard
        Get
            Return _Dashboard
        End Get
    End Property

    Private _SelectedReportViewModel As ReportViewModel
    ''' <summary>
    ''' The report selected in the window's content, which the ribbon's buttons act on.
    ''' </summary>
    Public Property SelectedReportViewModel As ReportViewModel
        Get
            Return _SelectedReportViewModel
        End Get
        Set(value As ReportViewModel)
            _SelectedReportViewModel = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SelectedReportViewModel)))
        End Set
    End Property

    Public Sub OpenDashboard(dashboard As Dashboard)
        If dashboard Is Nothing Then Exit Sub
        If _Dashboard IsNot Nothing Then
            CType(System.Windows.Application.Current, Application).AbrirNuevaMainWindow(dashboard)
            Exit Sub
        End If
        CType(dashboard, IInitialize).Initialize()
        _Dashboard = dashboard
        SydadexApplication.SetCurrentDocument(dashboard)
        If dashboard.Location IsNot Nothing Then AddRecentFile(dashboard.Location)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Me.Dashboard)))
    End Sub

    ''' <summary>
    ''' Runs a job file, as the job engine runs it.
    ''' </summary>
    Public Sub OpenJob(file As IO.FileInfo)
        AddRecentFile(file.ToFileLocation)
        ' The actions of the parts that nothing loaded yet (TelvoVio, DralaZa.Actions) are loaded
        ' before the job is read, and the job runs on its folder's engine.
        Task.Run(Sub() UserInteraction.TryHandlingErrorMessages(
                     Sub()
                         Call New Sydadex.Framework.Reflection.Espejo().CargarTodosLosEnsamblados()
                         file.EngineContext.Execute(New ExecuteJobAction With {.File = file})
                     End Sub))
    End Sub

    ''' <summary>
    ''' The document goes first in the user's recent files.
    ''' </summary>
    Private Shared Sub AddRecentFile(location As IReadableFileLocation)
        Dim recents = AnalysisUserProperties.Singleton.RecentFiles
        Dim existing = recents.FirstOrDefault(Function(r) r.Location?.Localizator = location.Localizator)
        If existing IsNot Nothing Then recents.Remove(existing)
        recents.Insert(0, New AnalysisRecentFile With {.Location = location, .Date = Date.Now, .Pinned = If(existing?.Pinned, False)})
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
