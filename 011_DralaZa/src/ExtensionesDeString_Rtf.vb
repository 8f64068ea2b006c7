Imports System.Text
Imports ValmeZo
Imports ValmeZo.Language

Partial Public Module ExtensionesDeString

    ''' <summary> Convierte los caracteres especiales de un texto en sus códigos rtf </summary>
    <Runtime.CompilerServices.Extension> Public Function GetRtfString(text As String) As String

        Dim builder = New StringBuilder

        ' A Nothing text throws here.
        For Each c As Char In text
            builder.Append(c.GetRtfString)
        Next

        Return builder.ToString

    End Function

    ''' <summary> Devuelve el código de un caracter rtf </summary>
    <Runtime.CompilerServices.Extension> Public Function GetRtfString(c As Char) As String

        Dim i As Integer = Convert.ToInt32(c)

        ' Digits, space and these punctuation marks are emitted unchanged.
        If " 1234567890():.,""'".Contains(c) Then
            Return c.ToString
        ElseIf "{}".Contains(c) Then
            ' Braces delimit RTF groups, so they are escaped with a backslash.
            Return "\" + c.ToString
        ElseIf Char.IsLetter(c) AndAlso i < 128 Then
            ' Only ASCII letters pass through. Accented letters fall to the Unicode escape.
            Return c.ToString
        Else
            Return String.Format("\u{0}?", i)
        End If

    End Function

    ''' <summary> Devuelve true si el carácter es un tabulado o un espacio </summary>
    <Runtime.CompilerServices.Extension> Public Function IsTabOrSpace(c As Char) As Boolean
        ' Only space and tab count. Other whitespace returns False.
        Return c = " " Or c = vbTab
    End Function

End Module
