' String helpers for invariant-culture formatting, bracketing names that are not plain
' identifiers, and case-insensitive wildcard matching against a comma-separated list of include
' and exclude patterns. MatchWildCards picks the deciding pattern and passes each single-pattern
' test to the recursive MatchWildCard.
Namespace General
    Public Class StringUtils

        Public Shared Function Format(cadenaFormato As String, arg0 As String) As String
            Return String.Format(System.Globalization.CultureInfo.InvariantCulture, cadenaFormato, arg0)
        End Function

        Public Shared Function Format(cadenaFormato As String, arg0 As String, arg1 As String) As String
            Return String.Format(System.Globalization.CultureInfo.InvariantCulture, cadenaFormato, arg0, arg1)
        End Function

        Public Shared Function Format(cadenaFormato As String, arg0 As String, arg1 As String, arg2 As String) As String
            Return String.Format(System.Globalization.CultureInfo.InvariantCulture, cadenaFormato, arg0, arg1, arg2)
        End Function


        ''' <summary>
        ''' Si es necesario pone el código en corchetes
        ''' </summary>
        Public Shared Function EncorchetaSiToca(cadena As String) As String
            ' Text that already starts with "[" or is blank is only trimmed. Otherwise the value
            ' is kept when every character is a letter, digit or underscore, in any case, and the
            ' first is a letter. "Cliente_1" stays as it is, while "1abc" and "Nombre cliente" get
            ' brackets, and " abc" becomes "[ abc]" because the space counts.
            If cadena.StartsWith("[") Or cadena.Trim = "" Then
                Return cadena.Trim
            End If
            Dim tmp = cadena.ToUpperInvariant
            Dim lista As List(Of Char) = tmp.ToCharArray.ToList
            Dim OK1 = lista.TrueForAll(Function(s) ("abcdefghijklmnopqrstuvwxyz".ToUpperInvariant & "_0123456789").Contains(s))
            Dim OK2 = "abcdefghijklmnopqrstuvwxyz".ToUpperInvariant.Contains(lista.First)
            If OK1 And OK2 Then Return cadena
            Return StringUtils.Format("[{0}]", cadena)
        End Function

        ''' <summary>
        ''' Devuelve si una cadena cumple un patrón wildcards (*?)
        '''   *.txt,!log*.txt	(Incluir archivos que acaben en .txt excepto los que empiecen por log)
        ''' </summary>
        ''' <param name="patterns">Complemento de archivos inc/exc separados por coma</param>
        ''' <param name="input">Valor a validar</param>
        ''' <returns>booleano</returns>
        Public Shared Function MatchWildCards(patterns As String, input As String) As Boolean
            ' Blank entries are dropped; with none left the list becomes "*", so an empty pattern
            ' accepts everything.
            Dim lista As IEnumerable(Of String) = patterns.Split(",").Where(Function(s) s.Trim() <> String.Empty).Select(Function(s) s.Trim()).ToList
            If lista.Count = 0 Then
                lista = New String() {"*"}
            End If
            ' Patterns are tried from last to first, and the first hit decides; a leading ! makes
            ' it a rejection. With "*.txt,!log*.txt", "log1.txt" hits the exclusion and gives
            ' False, while "a.txt" falls through to *.txt and gives True.
            For Each pattern As String In lista.Reverse
                If MatchWildCard(pattern.TrimStart("!"c).ToUpperInvariant(), input.ToUpperInvariant) Then
                    Return (Not pattern.StartsWith("!"))
                End If
            Next
            Return False
        End Function

        Private Shared Function MatchWildCard(pattern As String, input As String) As Object
            If String.Compare(pattern, input) = 0 Then
                Return True
            End If
            ' Empty input matches only a pattern made entirely of stars.
            If String.IsNullOrEmpty(input) Then Return String.IsNullOrEmpty(pattern.Trim("*"c))
            If pattern.Length = 0 Then Return False
            ' ? consumes one character at either end, * matches either nothing or one more
            ' character, and anything else must equal the first input character. "*.TXT" against
            ' "A.TXT" fails with ".TXT", then drops the "A" and matches.
            If pattern.StartsWith("?") Then Return MatchWildCard(pattern.Substring(1), input.Substring(1))
            If pattern.EndsWith("?") Then Return MatchWildCard(pattern.Substring(0, pattern.Length - 1), input.Substring(0, input.Length - 1))
            If pattern.StartsWith("*") Then Return (MatchWildCard(pattern.Substring(1), input) OrElse MatchWildCard(pattern, input.Substring(1)))
            If pattern.EndsWith("*") Then Return (MatchWildCard(pattern.Substring(0, pattern.Length - 1), input) OrElse MatchWildCard(pattern, input.Substring(0, input.Length - 1)))
            If Left(pattern, 1) = Left(input, 1) Then Return MatchWildCard(pattern.Substring(1), input.Substring(1))
            Return False
        End Function


    End Class

End Namespace
