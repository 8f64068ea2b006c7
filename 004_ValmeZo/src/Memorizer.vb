''' <summary>
''' Caches a value built by a factory. The seeded overloads, taking a string or a Guid, drop the
''' cache when the seed differs from the last one. The stored value is then reused until Forget is
''' called; while Enabled is False the factory runs on every call. It also notes when the value was
''' stored and how often it was reused.
''' </summary>
Public Class Memorizer(Of T)

    Private Semilla As String
    Private TimeMemorize As Date
    Private EstaMemorizado As Boolean = False
    Private Valor As T
    Public Property Enabled As Boolean = True
    Private NumVecesRecuperado As Integer = 0

    Public Function GetOrMemorize(feed As Guid, valueFactory As Func(Of T)) As T
        Return Me.GetOrMemorize(feed.ToString, valueFactory)
    End Function

    Public Function GetOrMemorize(feed As String, valueFactory As Func(Of T)) As T
        If feed <> Me.Semilla Then
            Me.Forget()
        End If
        Me.Semilla = feed
        Return Me.GetOrMemorize(valueFactory)
    End Function

    Public Function GetOrMemorize(valueFactory As Func(Of T)) As T

        If Not Me.EstaMemorizado Or Not Me.Enabled Then
            Me.Valor = valueFactory.Invoke
            Me.TimeMemorize = Date.Now
            Me.EstaMemorizado = True
            Me.NumVecesRecuperado = 0
        Else
            Me.NumVecesRecuperado += +1
        End If
        Return Me.Valor
    End Function

    Public Sub Forget()
        Me.EstaMemorizado = False
    End Sub


End Class
