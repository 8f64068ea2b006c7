Imports Sydadex.Framework.General

Namespace Core
  Public NotInheritable Class BoxBI

    ''' <summary>
    ''' Si se establece un MensajeBox, todos los mensajes se redireccionar¿ al los m¿todos de ¿ste objeto para mensajes
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared MensajeBox As Framework.General.IMensajeBox
    ''' <summary>
    ''' Setting Nothing brings back the fallback in Mensaje(msg), where info messages are dropped
    ''' and all others are thrown as exceptions.
    ''' </summary>
    Public Shared Sub SetMensajeBox(value As Framework.General.IMensajeBox)
      MensajeBox = value
    End Sub

    ''' <summary>
    ''' Impide crear instancias. This class cannot be instantiated
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub New()
    End Sub

    Public Overloads Shared Sub MensajeCritico(s As String)
      Mensaje(SydadexMensaje.Critico(s))
    End Sub

    Public Overloads Shared Sub MensajeInfo(s As String)
      Mensaje(SydadexMensaje.Info(s))
    End Sub

    ''' <summary>
    ''' Adds the exception text after a blank line to the caption, then passes the exception on for
    ''' the Ctrl-key detail view.
    ''' </summary>
    Public Overloads Shared Sub Mensaje(s As String, ex As Exception)
      If ex Is Nothing Then Throw New ArgumentNullException("ex")
      Mensaje(SydadexMensaje.Critico(s & vbCrLf & vbCrLf & ex.Message), ex)
    End Sub

    Public Overloads Shared Sub Mensaje(ex As Exception)
      If ex Is Nothing Then Throw New ArgumentNullException("ex")
      Mensaje(SydadexMensaje.Critico(ex.Message), ex)
    End Sub

    ''' <summary>
    ''' Shows msg first. While Ctrl is held down it then shows one more critical message for each
    ''' exception in the InnerException chain, each with the type, message, stack trace and this
    ''' assembly's version. For example, one exception with one inner exception gives three
    ''' messages.
    ''' </summary>
    Public Overloads Shared Sub Mensaje(msg As SydadexMensaje, ex As Exception)

      Mensaje(msg)

      If My.Computer.Keyboard.CtrlKeyDown Then
        While Not ex Is Nothing
          Dim sb As New System.Text.StringBuilder
          sb.AppendLine("Excepción: " & ex.GetType().ToString())
          sb.AppendLine("Mensaje: " & ex.Message)
          sb.AppendLine()
          sb.AppendLine(ex.StackTrace)
          sb.AppendLine()
          sb.AppendLine("Versión: " & GetType(Global.Sydadex.BI.Core.BoxBI).Assembly.GetName().Version.ToString())
          sb.AppendLine()

          Mensaje(SydadexMensaje.Critico(sb.ToString()))
          ex = ex.InnerException
        End While
      End If

    End Sub

    ''' <summary>
    ''' Every public overload ends here. With a MensajeBox set, each message goes to it. Without
    ''' one, info messages vanish silently and all others throw SydadexException, so a caller may
    ''' not get control back.
    ''' </summary>
    Friend Overloads Shared Sub Mensaje(msg As SydadexMensaje)
      If MensajeBox Is Nothing Then
        If Not msg.EsInfo Then Throw New Framework.General.SydadexException(msg.Mensaje)
      Else
        MensajeBox.Mensaje(msg)
      End If
    End Sub

  End Class
End Namespace
