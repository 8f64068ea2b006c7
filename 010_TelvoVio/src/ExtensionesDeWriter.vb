' Extension helpers that write a URL, or a CommonMark StringPart's text in RTF form, to a
' TextWriter.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports CommonMark.Syntax

Module ExtensionesDeWriter

    <Extension> Public Sub EscapeUrl(writer As TextWriter, uri As Uri)
        EscapeUrl(writer, uri.ToString())
    End Sub

    <Extension> Public Sub EscapeUrl(writer As TextWriter, uri As String)
        writer.Write(uri)
    End Sub

    <Extension> Friend Sub EscapeRtf(writer As TextWriter, input As StringPart)
        writer.Write(input.Content.GetRtfString())
    End Sub

    ''' <summary>
    ''' Takes Length characters of Source from StartIndex; a range past Source's end throws.
    ''' </summary>
    <Extension()> Friend Function Content(part As StringPart) As String
        Return part.Source.Substring(part.StartIndex, part.Length)
    End Function

End Module
