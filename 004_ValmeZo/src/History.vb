' Keeps the application's startup history, stored as serialized text in Files.HistoryData. Read
' loads the record or starts a new one, and stamps the current session. OnStartup updates the
' overall and per-version counters and saves. On the first launch of a version it also enqueues
' the history and runs the upgrade procedures.
Imports Sydadex.Sql

Public Class History
    Implements IHistory

    Public Property LastSessionGuid As String Implements IHistory.LastSessionGuid
    Public Property FirstStartupDate As Date Implements IHistory.FirstStartupDate
    Public Property LastStartupDate As Date Implements IHistory.LastStartupDate
    Public Property StartupsCount As Integer Implements IHistory.StartupsCount
    Public Property InstalledVersions As IEnumerable(Of HistoricVersion) Implements IHistory.InstalledVersions

#Region "Load && Save"


    Public Shared Function Read() As History
        ' When deserialization yields Nothing, a new record dated now is used, so FirstStartupDate
        ' is only set when no stored history is read.
        Dim data = Files.HistoryData.TrySydadexDeserialize(Of History)
        If data Is Nothing Then
            data = New History
            data.FirstStartupDate = Date.Now
        End If
        data.LastSessionGuid = Maths.SessionGuid
        Return data
    End Function

    Public Sub Save() Implements IHistory.Save
        Files.HistoryData.TryWriteText(Me.SydadexSerialize)
    End Sub

#End Region

    Public ReadOnly Property CurrentVersion As HistoricVersion Implements IHistory.CurrentVersion
        Get
            Dim current = Me.InstalledVersions.EmptyIfNull.
                Where(Function(v) v.IsCurrent).FirstOrDefault
            ' The getter has a side effect: if no entry is flagged current, it creates one for the
            ' entry assembly's version and attaches it to InstalledVersions.
            If current Is Nothing Then
                current = New HistoricVersion With {.Version = EntryAssembly.CurrentVersion, .FirstStartupDate = Date.Now}
                Me.InstalledVersions = Me.InstalledVersions.Attach(current)
            End If
            Return current
        End Get
    End Property

    Public Sub OnStartup() Implements IHistory.OnStartup
        Me.LastStartupDate = Date.Now
        Me.StartupsCount += 1
        Me.CurrentVersion.LastStartupDate = Date.Now
        Me.CurrentVersion.StartupsCount += 1
        Me.Save()

        ' A count of 1 after the increment marks the first launch of this version; Save has
        ' already run, so the count is stored before upgrading.
        If Me.CurrentVersion.StartupsCount = 1 Then
            CalendarQueue.TryEnqueue(Me)
            UpgradeProcedures.Upgrade()
        End If
    End Sub


End Class
