' Holds a message shown to the user: its type, whether it can be cancelled, whether a No choice is
' offered, an optional exception and extra text. The constructors chain down to the four-argument
' one, and FullMessage puts all of this together into one report text.
Imports System.Text
Imports Sydadex.Sql

Public Class Message
    Public Property MessageType As MessageType
    Public Property Message As String
    Public Property EsCancelable As Boolean
    Public Property MostrarNo As Boolean
    Public Property Excepcion As Exception
    Public Property AdditionalInformation As String

    Public Sub New(msg As String, tipoMensaje As MessageType, _
                   esCancelable As Boolean, _
                   mostrarNo As Boolean)
        Me.MessageType = tipoMensaje
        Me.EsCancelable = esCancelable
        Me.MostrarNo = mostrarNo
        Me.Message = msg
    End Sub

    Public Sub New(msg As String, tipoMensaje As MessageType, _
                   esCancelable As Boolean)
        ' The No option is shown by default.
        Me.New(msg, tipoMensaje, esCancelable, True)
    End Sub

    Public Sub New(msg As String, tipoMensaje As MessageType)
        ' Messages built this way cannot be cancelled.
        Me.New(msg, tipoMensaje, False)
    End Sub

    Public Sub New(msg As String, ex As Exception)
        ' When ex is Nothing, the null-conditional gives Nothing, so the text is msg followed by
        ' two blank lines.
        Me.New(msg & vbCrLf & vbCrLf & ex?.Message, MessageType.Error)
        Me.Excepcion = ex
    End Sub

    Public Sub New(ex As Exception)
        Me.New(ex.EfectiveMessage(), MessageType.Error)
        Me.Excepcion = ex
    End Sub

    Public Function FullMessage() As String
        Dim sb As New StringBuilder
        sb.AppendLine(Message)
        If Excepcion IsNot Nothing Then
            sb.AppendLine()
            sb.AppendLine()
            sb.AppendLine(Excepcion.GetType.ToString.Underlined())
            ' The system info is added only when an exception is present and the device exposes an
            ' operating system.
            sb.AppendLine(Excepcion.FullStackTrace())
            If Device.OperatingSystem IsNot Nothing Then
                sb.AppendLine()
                sb.AppendLine()
                sb.AppendLine(Device.OperatingSystem.SystemInfo)
            End If
        End If
        If Not String.IsNullOrEmpty(AdditionalInformation) Then
            ' A dashed separator with blank lines keeps the additional information apart from the
            ' text above it.
            If sb.Length <> 0 Then
                sb.AppendLine()
                sb.AppendLine($"--------------------------------------------------")
                sb.AppendLine()
            End If
            sb.AppendLine(AdditionalInformation)
        End If
        Return sb.ToString
    End Function
End Class
