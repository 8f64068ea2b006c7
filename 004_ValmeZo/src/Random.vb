''' <summary>
''' Random numbers shared by the whole program.
''' </summary>
Public MustInherit Class Random
    Implements IStatic

    Private Sub New()
    End Sub

    Private Shared ReadOnly Generator As New System.Random

    ''' <summary>
    ''' A number from 0 up to, but not including, maxValue.
    ''' </summary>
    Public Shared Function NextInteger(maxValue As Integer) As Integer
        SyncLock Generator
            Return Generator.Next(maxValue)
        End SyncLock
    End Function
End Class
