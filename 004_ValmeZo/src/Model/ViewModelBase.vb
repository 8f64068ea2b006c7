' Generic view-model base that holds the model given at construction, inherits change notification
' and offers an overridable, empty Dispose.
Namespace Model
Public MustInherit Class ViewModelBase(Of T)
    Inherits NotifyPropertyChanged

    Private _Model As T
    Public ReadOnly Property Model As T
        Get
            Return _Model
        End Get
    End Property

    Public Sub New(model As T)
        Me._Model = model
    End Sub

    Public Overridable Sub Dispose()

    End Sub
End Class
End Namespace
