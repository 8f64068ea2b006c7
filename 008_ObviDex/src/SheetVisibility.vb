Imports ValmeZo

''' <summary>
''' The other half of Sheet: its constructor and the names under which the program reads it.
''' </summary>
Partial Public Class Sheet

    Public Sub New()
        Paneles = New List(Of DataPanel)
        Predicados = New MultiPredicate
    End Sub

    <NoSerialize> Public Property Nombre As String
        Get
            Return Name
        End Get
        Set(value As String)
            Name = value
        End Set
    End Property

    ''' <summary>
    ''' Whether the sheet shows as a tab; every change raises IsVisibleChanged.
    ''' </summary>
    <NoSerialize> Public Property EsVisible As Boolean
        Get
            Return IsVisible
        End Get
        Set(value As Boolean)
            IsVisible = value
            RaiseEvent IsVisibleChanged()
        End Set
    End Property

End Class
