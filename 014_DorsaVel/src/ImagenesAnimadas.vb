''' <summary>Images that stand for work in progress.</summary>
Public Module ImagenesAnimadas
    Public ReadOnly Property LoadingAnimado As ImageSource
        Get
            Return Recursos.BitmapImage("/Resources/img/16x16/loading.gif")
        End Get
    End Property
End Module
