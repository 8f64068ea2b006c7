' Reads RTF stylesheet pieces from the Description attribute of each RtfStyles value: a number
' from its first word, a name from its last word, the whole text as code, and list text with a
' list id filled in.
Imports ValmeZo

Imports Sydadex.Sql
Public Module ExtensionesDeRtfStyles
    <Runtime.CompilerServices.Extension>
    Public Function StyleNumber(style As RtfStyles) As String
        Return style.DescriptionAttribute.Split(" ").First().Substring(2)
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function StyleName(style As RtfStyles) As String
        Dim s = style.DescriptionAttribute.Split(" ").Last
        Return s.Substring(0, s.Length - 2)
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function RtfCode(style As RtfStyles) As String
        Return style.DescriptionAttribute
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function ListStyle(style As RtfStyles, numList As Integer) As String
        If style = RtfStyles.OrderedList Then
            ' numList 1 gives 1001, the same \ls id that TableStyle declares for the first
            ' numbered list.
            Return style.DescriptionAttribute.Replace("****", 1000 + numList) 'inicio en 1001.
        Else
            Return style.DescriptionAttribute
        End If
    End Function
    <Runtime.CompilerServices.Extension>
    Public Function ToHeaderStyle(headerLevel As Integer) As RtfStyles
        ' Levels outside 1 to 6 fall back to H6; level 3 picks index 2, which is H3.
        If headerLevel > 6 Or headerLevel < 1 Then Return RtfStyles.H6
        Return {RtfStyles.H1, RtfStyles.H2, RtfStyles.H3, RtfStyles.H4, RtfStyles.H5, RtfStyles.H6}(headerLevel - 1)
    End Function

End Module
