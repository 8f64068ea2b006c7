' Collects every message passed to Write or WriteLine in one in-memory buffer, and ToString
' returns all the text gathered so far.
Imports System.Diagnostics
Imports System.Text
Class BinderListener
    Inherits TraceListener

    Private sb As New StringBuilder

    Public Overloads Overrides Sub Write(ByVal message As String)
        sb.Append(message)
    End Sub

    Public Overloads Overrides Sub WriteLine(ByVal message As String)
        sb.AppendLine(message)
    End Sub

    Public Overrides Function ToString() As String
        Return sb.ToString
    End Function
End Class
