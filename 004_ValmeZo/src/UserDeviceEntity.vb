' Provides lazily created, per-process current objects for the session and the user device. On
' first access the session captures identity, version and licence data, links the current device
' and records an init action. Actions are buffered in a concurrent dictionary used as a set. They
' are flushed to CalendarQueue as a date-ordered batch when more than 50 are pending, when the
' last flush is over 600 seconds old, or when a close action arrives.
Imports System
Public Class SessionEntity
    Inherits Entity
    Implements ISessionEntity

    Private Shared _Current As SessionEntity
    Public Shared Function Current() As SessionEntity
        ' Built on the first call and reused afterwards, so the init action is recorded only when
        ' the session is created.
        If _Current Is Nothing Then
            _Current = New SessionEntity With {
                .SessionGuid = Sydadex.Sql.Maths.SessionGuid,
                .CreationDate = Now,
                .ApplicationVersion = EntryAssembly.VersionDisplayString,
                .ApplicationName = EntryAssembly.Product.DescriptionAttribute,
                .UserDevice = UserDeviceEntity.Current,
                .Licence = LicenceConfiguration.Licence
            }
            _Current.AddAction(New SessionActionEntity(SessionActionType.InitSession, Nothing))
        End If
        Return _Current
    End Function

    Public Property SessionGuid As String Implements ISessionEntity.SessionGuid
    Public Property CreationDate As Date Implements ISessionEntity.CreationDate
    Public Property ApplicationName As String Implements ISessionEntity.ApplicationName
    Public Property ApplicationVersion As String Implements ISessionEntity.ApplicationVersion
    Public Property UserDevice As UserDeviceEntity Implements ISessionEntity.UserDevice
    Public Property Licence As Licence Implements ISessionEntity.Licence


    Private PendingActions As New System.Collections.Concurrent.ConcurrentDictionary(Of SessionActionEntity, Integer)
    Private LastActionsEnqued As Date = Now

    Public Sub AddAction(ByVal action As SessionActionEntity) Implements ISessionEntity.AddAction
        ' Each action's Session is cleared; the batch carries the session once, in
        ' SessionActionEntitiesList.Session.
        action.Session = Nothing
        ' The value 1 is never read, so the dictionary acts as a set, and TryAdd ignores an action
        ' that is already pending.
        PendingActions.TryAdd(action, 1)

        ' Or evaluates all three conditions. The 51st pending action triggers a flush, as does any
        ' action added more than 600 seconds after the last flush.
        If PendingActions.Count > 50 Or Sydadex.Sql.SecondsElapsed(LastActionsEnqued, 2) > 600 Or action.SessionActionType = ValmeZo.SessionActionType.CloseSession Then
            EnqueuePendingActions()
        End If
    End Sub

    Private Sub EnqueuePendingActions()
        Dim list As New SessionActionEntitiesList() With {
            .Session = Me,
            .Actions = PendingActions.Keys.OrderBy(Function(e) e.Date).ToList
        }
        CalendarQueue.TryEnqueue(list)
        ' The batched actions are removed from pending whether or not TryEnqueue accepted the batch.
        Dim removed As Integer
        For Each a As SessionActionEntity In list.Actions
            ' Only listed actions are removed, so any added concurrently stay pending for the next
            ' flush.
            PendingActions.TryRemove(a, removed)
        Next
        ' Restarts the 600-second window used by AddAction.
        LastActionsEnqued = Now
    End Sub

End Class

Public Class UserDeviceEntity
    Inherits Entity
    Implements IUserDeviceEntity

    Private Shared _Current As UserDeviceEntity

    ''' <summary>
    ''' Built once from Device and Environment values; later calls return the same object.
    ''' </summary>
    Public Shared Function Current() As UserDeviceEntity
        If _Current Is Nothing Then
            _Current = New UserDeviceEntity With {
                .UserDeviceCode = Device.UserDeviceCode,
                .DeviceGuid = Device.DeviceGuid,
                .OSFullName = Device.OSFullName,
                .ComputerName = Device.ComputerName,
                .Username = Device.DomainUserName,
                .Domain = Environment.UserDomainName
            }
        End If
        Return _Current
    End Function


    Public Property UserDeviceCode As Integer Implements IUserDeviceEntity.UserDeviceCode
    Public Property DeviceGuid As String Implements IUserDeviceEntity.DeviceGuid
    Public Property Username As String Implements IUserDeviceEntity.Username
    Public Property Domain As String Implements IUserDeviceEntity.Domain
    Public Property OSFullName As String Implements IUserDeviceEntity.OSFullName
    Public Property ComputerName As String Implements IUserDeviceEntity.ComputerName

End Class
