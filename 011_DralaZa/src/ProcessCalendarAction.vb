' Loads calendar data from a remote queue into the calendar database and writes a
' CalendarProcessLog for each run. It first brings the database model up to date. It then drains
' the queue into .txt files in DownloadDirectory and deserializes every pending file. Each file is
' routed by its runtime type to an insert or a get-or-add. Files that succeed are backed up or
' deleted. Files that fail or are not recognised stay for the next run, so the log's counts
' compare the directory before and after each step.
Imports Sydadex.Sql
Imports ValmeZo

<SDL("PROCESS CALENDAR"), Category("Sistema")>
Public Class ProcessCalendarAction
    Inherits EngineAction

    Public Property Connection As IDataSource
    Public Property ServiceUrl As Uri
    Public Property AmazonKey As AmazonKey

    Private _Client As AmazonQueueSQS
    ''' <summary>
    ''' Created on first access and then reused, so changing ServiceUrl or AmazonKey later does not
    ''' affect the client.
    ''' </summary>
    Public ReadOnly Property Client As AmazonQueueSQS
        Get
            If _Client Is Nothing Then
                _Client = New AmazonQueueSQS(ServiceUrl, Me.AmazonKey)
            End If
            Return _Client
        End Get
    End Property
    Public Property DownloadDirectory As IO.DirectoryInfo

    Protected Overrides Sub Invoke(ByVal engine As ValmeZo.EngineContext, ByVal logger As ValmeZo.SydadexLogger)

        logger.WriteLine("CARGA SYDADEX CALENDAR".Underlined)
        Dim hoy As Date = Date.Now
        Dim db As New CalendarDatabase(Me.Connection)

        UpdateIfNeeded(db)

        Dim processLog = New CalendarProcessLog With {
            .Date = hoy}

        Try
            ' Files lists the directory again on each call, so these counts are snapshots. For
            ' example, 3 files before and 8 after downloading gives Downloaded = 5.
            processLog.InitiallyPending = Me.Files.Count
            DownloadPendingMessages()
            processLog.Downloaded = Me.Files.Count - processLog.InitiallyPending
            ProcessPendingFiles(processLog, engine, logger)
            processLog.Pending = Me.Files.Count
            logger.WriteLine("Cola procesada.")
        Catch ex As Exception
            processLog.IsError = True
            processLog.ExceptionMessage = ex.Message
            Throw
        Finally
            ' The log is stored even when the run throws, with the error flag and the duration
            ' since hoy.
            processLog.MsDuration = hoy.MilisecondsElapsed
            db.AddEntity(processLog)
            processLog.AcceptChanges()
        End Try
    End Sub

    Sub UpdateIfNeeded(ByVal db As CalendarDatabase)
        If Not db.IsDataModelUpdated Then
            Dim deployAction As New DeployDatabaseAction(db)
            db.Deploy(Nothing)
            ' If deploying still leaves the model out of date, the run stops here instead of
            ' writing to a database that is out of date.
            If Not db.IsDataModelUpdated Then Throw New NotExpectedException
        End If
    End Sub

    Sub DownloadPendingMessages()
        Me.DownloadDirectory.CreateIfNotExists
        Do
            Dim m = Me.Client.GetMessage()
            If m Is Nothing Then Exit Do
            Dim fic = Me.DownloadDirectory.Combine(m.MessageId & ".txt")
            fic.DeleteIfExists()
            ' The queue message is deleted only after its file is written, so a failed write
            ' leaves the message in the queue. An existing file with the same message id is
            ' overwritten.
            fic.WriteText(m.Body)
            Me.Client.Delete(m)
        Loop
    End Sub

    Private Function Files() As IEnumerable(Of IO.FileInfo)
        ' Newest files by modification date are processed first.
        Return Me.DownloadDirectory.GetFilesTopDirectory("*.txt").OrderByDescending(Function(f) f.ModificationDate)
    End Function

    Sub ProcessPendingFiles(ByVal process As CalendarProcessLog, ByVal engine As Common.EngineContext, ByVal logger As Common.SydadexLogger)
        For Each fic In Me.Files
            Try
                Dim ob = fic.TrySydadexDeserialize(Of Object)
                Dim method = Me.GetProcessMethod(ob)
                If method IsNot Nothing Then
                    method.Invoke()
                    Me.DeleteOrBackupFile(fic, engine)
                    process.Processed += 1
                    logger.WriteLine($"Mensaje procesado ({ob.GetType})")
                Else
                    process.NotProcessed += 1
                    logger.WriteLine($"Mensaje NO procesado ({ob?.GetType})")
                End If
            Catch ex As Exception
                process.IsError = True
                process.ExceptionMessage = ex.Message
                logger.WriteLine(ex.RelevantException)
                logger.WriteLine($"Mensaje con error: {fic.Name}")
            End Try
        Next
    End Sub

    Function GetProcessMethod(ByVal item As Object) As Action

        ' A Nothing result matches none of these tests and returns Nothing, so it is counted as
        ' not processed.
        If TypeOf item Is EventEntity Then Return Sub() Me.ProcessEvent(DirectCast(item, EventEntity))
        If TypeOf item Is SessionEntity Then Return Sub() Me.ProcessSession(DirectCast(item, SessionEntity))
        If TypeOf item Is UserDeviceEntity Then Return Sub() Me.ProcessUserDevice(DirectCast(item, UserDeviceEntity))
        If TypeOf item Is ExceptionEntity Then Return Sub() Me.ProcessException(DirectCast(item, ExceptionEntity))
        If TypeOf item Is History Then Return Sub() Me.ProcessHistory(DirectCast(item, History))
        If TypeOf item Is Licence Then Return Sub() Me.ProcessLicence(DirectCast(item, Licence))
        'en otro caso
        Return Nothing
    End Function

    Sub ProcessEvent(ByVal item As EventEntity)
        Me.Insert(item)
    End Sub

    Sub ProcessException(ByVal item As ExceptionEntity)
        ' The session and its device and licence are stored first, so the exception can refer to
        ' existing rows.
        If item.Session IsNot Nothing Then
            Me.ProcessSession(item.Session)
        End If
        Me.Insert(item)
    End Sub

    Sub ProcessSession(ByVal item As SessionEntity)

        If item.UserDevice IsNot Nothing Then
            Me.ProcessUserDevice(item.UserDevice)
        End If
        If item.Licence IsNot Nothing Then
            Me.ProcessLicence(item.Licence)
        End If
        ' GetOrAdd avoids duplicate rows when several messages carry the same session, device or
        ' licence.
        item = New CalendarDatabase(Me.Connection).GetOrAdd(item)
        item.AcceptChanges
    End Sub

    Sub ProcessUserDevice(item As UserDeviceEntity)
        item = New CalendarDatabase(Me.Connection).GetOrAdd(item)
        item.AcceptChanges
    End Sub

    Sub ProcessLicence(ByVal item As Licence)
        item = New CalendarDatabase(Me.Connection).GetOrAdd(item)
        item.AcceptChanges
    End Sub

    Sub ProcessHistory(ByVal item As History)
    End Sub

    Private Sub Insert(ByVal item As ValmeZo.Entity)
        Call New CalendarDatabase(Me.Connection).AddEntity(item)
        item.AcceptChanges()
    End Sub

    Private Sub DeleteOrBackupFile(ByVal file As IO.FileInfo, ByVal engine As EngineContext)
        ' The copy goes to a monthly folder under BakDirectory/CalendarQueue; the original is
        ' deleted whether or not a backup directory is set.
        If engine.BakDirectory IsNot Nothing Then
            Dim directorio = engine.BakDirectory.CombineDirectory("CalendarQueue").MonthlyDirectory
            file.CopyToDirectory(directorio)
        End If
        file.Delete()
    End Sub

End Class
