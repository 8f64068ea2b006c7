Namespace General
    ''' <summary>
    ''' Implementers decide what to do with each SydadexMensaje passed to Mensaje.
    ''' </summary>
    Public Interface IMensajeBox
        Sub Mensaje(msg As SydadexMensaje)
    End Interface
End Namespace
