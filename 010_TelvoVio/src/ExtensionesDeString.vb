' String helpers: a full RTF document built around body text, RTF escaping, accent stripping, a
' one-line line-break encoding, line replacement and file includes that keep indentation, and
' small converters to AWS regions, JSON tokens and CSS stylesheets. AddRtfHeader joins the private
' FontTable, ColorTable, stylesheet and TableStyle pieces in that order. ReplaceLine and
' ApplyIncude rebuild text line by line and write a line break only before each line after the
' first, so no trailing newline is added.
Imports System.IO
Imports System.Text
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Module ExtensionesDeString
    Friend ReadOnly EscapeHtmlCharacters As Char() = {"&", "<", ">", """"}
    ''' <summary>
    ''' Removes duplicates and keeps the order in which each key first appears; each Contains call
    ''' scans the list built so far.
    ''' </summary>
    <Runtime.CompilerServices.Extension>
    Public Function ToStringList(values As IEnumerable(Of String)) As StringList
        Dim result As New StringList
        For Each key In values
            If Not result.Contains(key) Then result.Add(key)
        Next
        Return result
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function AddRtfHeader(rtf As String, Optional listsCreated As Integer = 0) As String
        Dim result As New StringBuilder
        result.AppendLine("{\rtf1")
        result.AppendLine(FontTable())
        result.AppendLine(ColorTable())
        result.AppendLine(stylesheet())
        result.AppendLine(TableStyle(listsCreated))
        result.AppendLine()
        result.AppendLine()
        result.AppendLine()
        result.AppendLine(rtf)
        result.AppendLine("}")
        Return result.ToString
    End Function
    ''' <summary>
    ''' \fs22 is 11 pt because RTF font size is in half-points, and \sa278 is the space after each
    ''' paragraph in twips; each style entry is the Description attribute of its RtfStyles value.
    ''' </summary>
    Private Function stylesheet() As String
        Dim result As New StringBuilder
        result.AppendLine("{\*\defchp \fs22}")
        result.AppendLine("{\*\defpap \sa278}")
        result.AppendLine("{\stylesheet")
        result.AppendLine(ExtensionesDeRtfStyles.RtfCode(RtfStyles.Normal).Tabulado())
        result.AppendLine(ExtensionesDeRtfStyles.RtfCode(RtfStyles.Quote).Tabulado())
        result.AppendLine(ExtensionesDeRtfStyles.RtfCode(RtfStyles.Code).Tabulado())
        result.AppendLine(ExtensionesDeRtfStyles.RtfCode(RtfStyles.H1).Tabulado())
        result.AppendLine(ExtensionesDeRtfStyles.RtfCode(RtfStyles.H2).Tabulado())
        result.AppendLine(ExtensionesDeRtfStyles.RtfCode(RtfStyles.H3).Tabulado())
        result.AppendLine(ExtensionesDeRtfStyles.RtfCode(RtfStyles.H4).Tabulado())
        result.AppendLine(ExtensionesDeRtfStyles.RtfCode(RtfStyles.H5).Tabulado())
        result.AppendLine(ExtensionesDeRtfStyles.RtfCode(RtfStyles.H6).Tabulado())
        result.AppendLine(ExtensionesDeRtfStyles.RtfCode(RtfStyles.Mark).Tabulado())
        result.AppendLine(ExtensionesDeRtfStyles.RtfCode(RtfStyles.RawHtml).Tabulado())
        result.AppendLine("}")
        Return result.ToString.TrimEnd
    End Function
    ''' <summary>
    ''' Declares one bullet list with override \ls1, drawn with Symbol font f1 at character 183, and
    ''' one numbered list per created list; for listsCreated = 2 it adds listids 332171001 and
    ''' 332171002 with overrides \ls1001 and \ls1002.
    ''' </summary>
    Private Function TableStyle(listsCreated As Integer) As String
        Dim result As New StringBuilder

        result.AppendLine("{\*\listtable")
        result.AppendLine("{\list\listtemplateid-1\listid1353470507")
        result.AppendLine("  {\listlevel\f1{\leveltext\leveltemplateid560950967 \'01\u183\'b7;}}}")
        For i As Integer = 1 To listsCreated
            result.AppendLine("{\list\listtemplateid-1\listid33217" & (1000 + i))
            result.AppendLine("  {\listlevel{\leveltext\leveltemplateid1121015028 \'02\'00.;}{\levelnumbers\'01;}}}")
        Next

        result.AppendLine("}")
        result.AppendLine("{\*\listoverridetable")
        result.AppendLine("  {\listoverride\listid1353470507\ls1}")
        For i As Integer = 1 To listsCreated
            ' + binds tighter than &, so 1000 + i is summed before it is joined to the text.
            result.AppendLine("  {\listoverride\listid33217" & 1000 + i & "\ls" & (1000 + i) & "}")
        Next
        result.AppendLine("}")
        Return result.ToString.TrimEnd
    End Function
    ''' <summary>
    ''' f0 is the default text font; f1 has the Symbol charset that the bullet list needs.
    ''' </summary>
    Private Function FontTable() As String
        Dim result As New StringBuilder
        result.AppendLine("{\fonttbl")
        result.AppendLine("  {\f0 Calibri;}")
        result.AppendLine("  {\f1\fcharset2 Symbol;}")
        result.AppendLine("}")
        Return result.ToString.TrimEnd
    End Function
    Private Function ColorTable() As String
        ' The empty first entry is colour 0 (auto); the four colours after it are \cf1 to \cf4, in
        ' order.
        Return "{\colortbl;\red128\green128\blue128;\red46\green116\blue181;\red0\green0\blue255;\red255\green255\blue0;}"
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function AddSpace(cadena As String) As String
        Return cadena & " "
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function GetRtfString(text As String) As String
        Dim result As New StringBuilder
        For Each c In text
            result.Append(GetRtfString(c))
        Next
        Return result.ToString
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function GetRtfString(c As Char) As String
        Dim code As Integer = Convert.ToInt32(c)
        If " 1234567890():.,""'".Contains(c) Then
            Return c.ToString
        ElseIf "{}".Contains(c) Then
            Return "\" & c.ToString
        ElseIf Char.IsLetter(c) AndAlso code < 128 Then
            Return c.ToString
        Else
            Return $"\u{code}?"
        End If
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function RemoveDiacritics(text As String) As String
        Dim textoFormDEcompuesto As String = text.Normalize(NormalizationForm.FormD)
        Dim result As New StringBuilder
        For Each c As Char In textoFormDEcompuesto
            Dim uc = Globalization.CharUnicodeInfo.GetUnicodeCategory(c)
            If uc <> Globalization.UnicodeCategory.NonSpacingMark Then
                result.Append(c)
            End If
        Next
        Return result.ToString.Normalize(NormalizationForm.FormC)
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function AddCrLf(cadena As String) As String
        Return cadena.Replace("¬ ", vbCrLf)
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function ReplaceCrLf(cadena As String) As String
        Return String.Join("¬ ", cadena.Lineas)
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function GetIdent(cadena As String) As String
        Dim result As New StringBuilder
        For Each c As Char In cadena
            If Not IsTabOrSpace(c) Then Exit For
            result.Append(c)
        Next
        Return result.ToString
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function IsTabOrSpace(c As Char) As Boolean
        Return c = " " Or c = vbTab
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function ReplaceLine(cadena As String, old As String, newContent As String) As String
        If newContent Is Nothing Then newContent = String.Empty
        Dim result As New StringBuilder
        Dim isFirstLine As Boolean = True
        For Each linea In cadena.Lineas
            If linea.Contains(old) Then
                Dim inHtml As Boolean = False
                Dim ident As String = linea.GetIdent
                For Each l In newContent.Lineas
                    If Not isFirstLine Then result.AppendLine()
                    If l.StartsWith("<pre>") Then inHtml = True
                    If Not inHtml Then result.Append(ident)
                    If inHtml And l.EndsWith("</pre>") Then inHtml = False
                    result.Append(l)
                    isFirstLine = False
                Next
            Else
                If Not isFirstLine Then result.AppendLine()
                result.Append(linea)
            End If
            isFirstLine = False
        Next
        Return result.ToString
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ApplyIncude(text As String, base As DirectoryInfo) As String
        Dim result As New StringBuilder
        Dim isfirstline As Boolean = True
        For Each linea In text.Lineas
            If Not isfirstline Then result.AppendLine()
            If linea.Where(Function(c) Not IsTabOrSpace(c)).FirstOrDefault = "@" Then
                Dim rule = PreRazorParser.DoParse(linea)
                If TypeOf rule Is IncludeRule Then
                    Dim filename = CType(rule, IncludeRule).Filename
                    Dim file = base.Combine(filename)
                    ' A missing include file stops processing with FileNotFoundException instead
                    ' of leaving the directive line in place.
                    If Not file.Exists Then Throw New FileNotFoundException(String.Format(Literals.NotExistsColonParameter, file.FullName))
                    linea = file.ReadAllText
                End If
            End If
            result.Append(linea)
            isfirstline = False
        Next
        Return result.ToString
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToRegionEndpoint(region As String) As Amazon.RegionEndpoint
        If region Is Nothing Then Return Nothing
        Try
            Return Amazon.RegionEndpoint.GetBySystemName(region)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function ToJson(json As String) As JToken
        Return JsonConvert.DeserializeObject(json)
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ToCssStylesheet(css As String) As ExCSS.StyleSheet
        Return New ExCSS.StylesheetParser().Parse(css)
    End Function

    <Runtime.CompilerServices.Extension>
    Public Iterator Function ExtraeContenidoEntrecomillado(cadena As String) As IEnumerable(Of String)
        Dim result As StringBuilder = Nothing


        For Each c In cadena
            If c = """" And result Is Nothing Then
                result = New StringBuilder
            ElseIf c = """" And result IsNot Nothing Then
                Yield result.ToString
                result = Nothing
            ElseIf result IsNot Nothing Then
                result.Append(c)
            End If

        Next
    End Function


End Module
