' A message tagged with one of three levels: information, warning or critical. The constructor and
' the level enum are private, so messages are built only through Info, Exclamacion and Critico.
' Callers test the level with EsInfo, EsExclamacion and EsCritico instead of reading it.
Namespace General

    Public Class SydadexMensaje
        Private Enum TipoMensaje
            Info
            Warning
            Crítico
        End Enum
        ''' <summary>
        ''' Each message has exactly one level, so at most one of the Es... checks is True.
        ''' </summary>
        Dim _nivel As TipoMensaje
        Dim _Mensaje As String
        Private Sub New(nivel As TipoMensaje, texto As String)
            Me._nivel = nivel
            Me._Mensaje = texto
        End Sub
        Public ReadOnly Property Mensaje As String
            Get
                Return _Mensaje
            End Get
        End Property
        Public Function EsInfo() As Boolean
            Return _nivel = TipoMensaje.Info
        End Function
        Public Function EsExclamacion() As Boolean
            Return _nivel = TipoMensaje.Warning
        End Function
        Public Function EsCritico() As Boolean
            Return _nivel = TipoMensaje.Crítico
        End Function
        Public Shared Function Info(Texto As String) As SydadexMensaje
            Return New SydadexMensaje(SydadexMensaje.TipoMensaje.Info, Texto)
        End Function
        Public Shared Function Exclamacion(Texto As String) As SydadexMensaje
            Return New SydadexMensaje(SydadexMensaje.TipoMensaje.Warning, Texto)
        End Function
        Public Shared Function Critico(Texto As String) As SydadexMensaje
            Return New SydadexMensaje(SydadexMensaje.TipoMensaje.Crítico, Texto)
        End Function
    End Class

End Namespace
