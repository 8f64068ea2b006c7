' Static helpers that turn values into SQL-like literal text, join condition lines with AND, OR or
' commas, reshape multi-line text and combine or trim URI paths. Enumerar, the AND/OR variants and
' Tabular all go through ConcatenarLineas, so each drops Nothing and whitespace-only items through
' LimpiaLista. JuntarLineasAND and Concatenar skip only empty items. Every member is Shared, and
' the class holds no state.
Imports System.Text
Imports System.IO
Imports System.Globalization

Imports Sydadex.Framework.Seguridad.Criptografia

Namespace General

Public NotInheritable Class Cadena

   Private Sub New()

   End Sub

   ''' <summary>
   ''' Maps a value to text by exact runtime type. Nothing gives "", DBNull gives "NULL", and
   ''' strings have each ' doubled, so O'Neil becomes O''Neil. Dates become yyyyMMdd. Single, Double
   ''' and Decimal go through Double with invariant culture, so 1.5 stays "1.5". Boolean becomes "1"
   ''' or "0". Other types, such as Short or Byte, fall to ToString.
   ''' </summary>
   Public Shared Function EnCadena(ByVal valor As Object) As String
      If valor Is Nothing Then Return ""
      If valor Is DBNull.Value Then Return "NULL"
      Dim cadena As String
      If valor.GetType Is GetType(String) Then
         cadena = CStr(valor)
         cadena = cadena.Replace("'", "''")  'VB78 
      ElseIf valor.GetType Is GetType(Date) Then
         cadena = Strings.Format(valor, "yyyyMMdd")
      ElseIf valor.GetType Is GetType(Integer) Or valor.GetType Is GetType(Int64) Then
         cadena = valor.ToString
      ElseIf valor.GetType Is GetType(Double) Or valor.GetType Is GetType(Single) Or valor.GetType Is GetType(Decimal) Then
         cadena = CDbl(valor).ToString(CultureInfo.InvariantCulture)
      ElseIf valor.GetType Is GetType(Boolean) Then
         cadena = CStr(IIf(CBool(valor) = True, "1", "0"))
      Else
         cadena = valor.ToString
      End If
      Return cadena
   End Function


   'lista de string AND
   'si alguna linea está vacia, no hay separador extra
   Public Shared Function JuntarLineasAND(ByVal lista As IEnumerable(Of String)) As String
      ' VB's <> treats Nothing as "", so both Nothing and empty entries are skipped, but
      ' whitespace-only entries are kept.
      Dim primera As Boolean = True
      Dim s As New StringBuilder
      For Each p As String In lista
         If p <> "" Then
            If Not primera Then s.Append(" AND ")
            s.Append(p)
            primera = False
         End If
      Next
      Return s.ToString
   End Function


   '------------------------------

   Public Shared Function LimpiaLista(ByVal lista As IEnumerable(Of String)) As IEnumerable(Of String)

      Return lista.Where(Function(s) s IsNot Nothing AndAlso s.Trim <> "").ToArray

   End Function

   '------------------------------

   Public Shared Function Enumerar(ByVal lista As IEnumerable(Of String)) As String
      ' The three-space prefix is added before LimpiaLista runs, so an empty item becomes "   "
      ' and is still dropped as whitespace-only.
      Return ConcatenarLineas(lista.Select(Function(s) "   " & s).ToArray, "," & vbCrLf)
   End Function

   '------------------------------

   Public Shared Function ConcatenarLineasAND(ByVal lista As IEnumerable(Of String)) As String
      Return ConcatenarLineas(lista, vbCrLf & "AND ")
   End Function

   '------------------------------

   Public Shared Function ConcatenarLineasOR(ByVal lista As IEnumerable(Of String)) As String
      Return ConcatenarLineas(lista, vbCrLf & "OR ")
   End Function

   '------------------------------

   Public Shared Function ConcatenarLineas(ByVal lista As IEnumerable(Of String), separator As String) As String
      Return String.Join(separator, LimpiaLista(lista))
   End Function

   '+ UrlCombine ------------------------------

   Public Shared Function UrlCombine(ByVal uri As Uri, ByVal path As String) As Uri
      Dim left As String = uri.AbsoluteUri.TrimEnd("/"c)
      Dim right As String = path.TrimStart("/"c).Trim
      Return New Uri(String.Format("{0}/{1}", left, right))
   End Function

   '+ CarpetaUrl ------------------------------

   Public Shared Function CarpetaUrl(u As Uri) As Uri
      If u Is Nothing Then Return Nothing
      ' For /a/b/c.html the split gives "", a, b, c.html. Dropping the last piece and rejoining
      ' gives /a/b, which is resolved against the scheme and host.
      Dim li As List(Of String) = u.AbsolutePath.Split("/"c).ToList
      If li.Count <> 1 Then
         'quitar el último item que es el nombre del archivo si hubiera
         li.RemoveAt(li.Count - 1)
      End If
      Dim leftUri = New Uri(u.GetLeftPart(UriPartial.Authority))
      Return New Uri(leftUri, String.Join("/", li.ToArray))
   End Function

   Public Shared Function QuitarLineasBlancas(ByVal cadena As String) As String
      Dim sr As New StringReader((cadena))
      Dim s As String
      Dim ss As New StringBuilder()
      s = sr.ReadLine()
      While Not s Is Nothing
         ' Only truly empty lines are dropped, so whitespace-only lines remain, and every kept
         ' line gets a trailing newline, the last one included.
         If s <> "" Then ss.AppendLine(s)
         s = sr.ReadLine()
      End While
      Return ss.ToString
   End Function

   Public Shared Function ContieneSubString(ByVal cadena As String, ByVal lista As String()) As Boolean
      Dim t As String
      For Each t In lista
         ' The match ignores case through ToLower, and an empty entry in lista matches any cadena.
         If cadena.ToLower.Contains(t.ToLower) Then Return True
      Next
      Return False
   End Function

   Public Shared Function Concatenar(ByVal lista As IEnumerable(Of String), ByVal union As String) As String

      Dim primera As Boolean = True
      Dim s As New StringBuilder
      For Each p As String In lista
         If p <> "" Then
            If Not primera Then s.Append(union)
            s.Append(p)
            primera = False
         End If
      Next
      Return s.ToString
   End Function


   ''' <summary>
   ''' Wraps the text in parentheses unless it is already one bracketed group. Depth is tracked over
   ''' every character but the last of the tab-trimmed text, and reaching zero anywhere means the
   ''' outer brackets don't enclose the whole. (a) AND (b) hits zero at index 2 and is wrapped. (a
   ''' AND b) never does and is returned as is. x = 1 is wrapped at once. Text of one character or
   ''' less comes back unchanged.
   ''' </summary>
   Public Shared Function EntreParentesis(ByVal texto As String) As String
      Dim r = texto
      Dim b As Boolean = True
      Dim i As Integer
      Dim t = texto.TrimStart(ControlChars.Tab)
      Dim nv As Integer = 0
      For i = 0 To t.Length - 2
         If CStr(t(i)) = "(" Then nv += 1
         If CStr(t(i)) = ")" Then nv -= 1
         If nv = 0 Then b = False
      Next
      If Not b Then
         r = "(" & r & ")"
         ' Moves a bracket placed before a leading tab to after it, keeping the indentation at
         ' line start.
         r = r.Replace("(" & ControlChars.Tab, ControlChars.Tab & "(")
      End If
      Return r
   End Function

   Public Shared Function Tabular(ByVal s As String) As String
      Dim tab As New String(" "c, 3)
      ' Blank lines become three spaces and are then removed by ConcatenarLineas, and no CrLf
      ' follows the last line.
      Return ConcatenarLineas(Lineas(s).Select(Function(s1) tab & s1), vbCrLf)
   End Function

   Public Shared Function Capitaliza(ByVal s As String) As String
      ' Strings of three characters or fewer are returned untouched. [NOMBRE_CLIENTE] becomes
      ' "nombre cliente" after trimming, lowering and replacing underscores, and then "Nombre
      ' cliente".
      If s.Length > 3 Then
         s = s.TrimStart("["c).TrimEnd("]"c)
         s = s.ToLower.Trim.Replace("_", " ")
         s = Mid(s, 1, 1).ToUpper & Mid(s, 2)
      End If
      Return s
   End Function

   Public Shared Function Lineas(ByVal s As String) As IEnumerable(Of String)
      Dim li As New List(Of String)
      Dim sr As New StringReader(s)
      Dim ss As String = sr.ReadLine
      While ss IsNot Nothing
         li.Add(ss)
         ss = sr.ReadLine
      End While
      Return li

   End Function

   ''' <summary>
   ''' Rebuilds the text line by line, so line endings become Environment.NewLine and any final
   ''' break is dropped. For example, a\nb\n becomes a, newline, b.
   ''' </summary>
   Public Shared Function SinSaltoFinal(ByVal s As String) As String
      Dim ss As New StringBuilder
      Dim sr As New StringReader(s)
      Dim line As String = sr.ReadLine
      While line IsNot Nothing
         ss.Append(line)
         line = sr.ReadLine
         If line IsNot Nothing Then        'como al final siempre el readline es nothing, solo meter CrLf si queda más
            ss.AppendLine()
         End If
      End While
      Return ss.ToString
   End Function

   Public Shared Function ObjectToCode(ByVal o As Object) As String

      If o Is Nothing Or o Is DBNull.Value Then Return ""
      If o.GetType Is GetType(Date) Then
         Return CDate(o).ToString("yyyyMMdd")
      End If
      Return o.ToString
   End Function

   Public Shared Function Format(ByVal cadena As String, ByVal ParamArray args As Object()) As String
      Return String.Format(CultureInfo.InvariantCulture, cadena, args)
   End Function

   Public Shared Function FormatoUrl(ByVal cadena As String) As String
      ' Each of #, '.', space, @, &, $ and % becomes an underscore, so "a.b c" becomes "a_b_c".
      Dim lstReplace = "#. @&$%"
      For Each s As Char In lstReplace.ToCharArray
         cadena = cadena.Replace(CStr(s), "_")
      Next
      Return cadena
   End Function


End Class
End Namespace
