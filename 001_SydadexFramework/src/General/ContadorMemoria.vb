' Records process memory over time in one shared list. Each instance adds a snapshot immediately
' and then one every 30 seconds from its own timer, and every addition is made under a lock on the
' list.
Imports System.Diagnostics
Imports System.Timers

Namespace General

    Public Class ContadorMemoria

        Public Class MemorySnapShot
            Public Property time As DateTime
            Public Property WorkingSetKb As Long
            Public Property PrivateMemoryKb As Long

            Public Sub New()
                MyClass.time = DateTime.Now
                ' Bytes are divided by 1024 and CLng rounds half to even, so 2560 bytes gives 2
                ' Kb.
                MyClass.WorkingSetKb = CLng(Process.GetCurrentProcess.WorkingSet64 / 1024)
                MyClass.PrivateMemoryKb = CLng(Process.GetCurrentProcess.PrivateMemorySize64 / 1024)
            End Sub

        End Class
        Public Shared SnapShots As New List(Of MemorySnapShot)
        Dim WithEvents t As Timers.Timer
        Public Sub New()
            SyncLock SnapShots
                SnapShots.Add(New MemorySnapShot)
            End SyncLock
            MyClass.t = New Timers.Timer
            MyClass.t.Interval = 30000.0
            MyClass.t.Start()
        End Sub

        Private Sub t_Elapsed(sender As Object, e As ElapsedEventArgs) Handles t.Elapsed
            SyncLock SnapShots
                SnapShots.Add(New MemorySnapShot)
            End SyncLock

        End Sub
    End Class

End Namespace
