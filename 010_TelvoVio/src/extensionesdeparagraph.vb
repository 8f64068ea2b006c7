Imports RtfDomParser


''' <summary>
''' Extension methods that classify an RTF paragraph by the character styles of its text elements.
''' </summary>
Friend Module ExtensionesDeParagraph
    <Runtime.CompilerServices.Extension>
    Public Function IsHtml(Paragraph As RTFDomParagraph, Stylesheet As RTFStylesheet) As Boolean
        ' Counts the text elements whose character style matches; elements that are not text are
        ' skipped and never counted.
        Dim ContChars As Integer = 0
        Dim estilo As String = ExtensionesdeMarkdownMarks.CStyleSheetName(MarkdownMarks.RawHtml)
        For Each elements In Paragraph.Elements
            If TypeOf elements Is RTFDomText Then
                Dim ce = CType(elements, RTFDomText).Format.CStylesheetIndex
                ' The index is looked up as a "cs" style, so a single text run in any other
                ' character style rejects the whole paragraph at once.
                If Stylesheet.GetStyleName("cs", ce) <> estilo Then
                    Return False
                Else
                    ContChars += 1
                End If
            End If
        Next
        ' A paragraph with no text elements, such as an empty one, is not Html even though nothing
        ' failed the check.
        Return ContChars <> 0
    End Function
    ''' <summary>
    ''' Same test as IsHtml, but against the style name for the Code mark.
    ''' </summary>
    <Runtime.CompilerServices.Extension>
    Public Function IsCode(Paragraph As RTFDomParagraph, Stylesheet As RTFStylesheet) As Boolean
        Dim ContChars As Integer = 0
        Dim estilo As String = ExtensionesdeMarkdownMarks.CStyleSheetName(MarkdownMarks.Code)
        For Each elements In Paragraph.Elements
            If TypeOf elements Is RTFDomText Then
                Dim ce = CType(elements, RTFDomText).Format.CStylesheetIndex
                If Stylesheet.GetStyleName("cs", ce) <> estilo Then
                    Return False
                Else
                    ContChars += 1
                End If
            End If
        Next
        ' Example: two Code-styled runs give a count of 2 and True; zero runs give False.
        Return ContChars <> 0
    End Function

    <Runtime.CompilerServices.Extension>
    Public Function ParagrpahType(paragraph As RtfDomParser.RTFDomParagraph, Stylesheet As RTFStylesheet) As ParagraphType
        ' Code is tested before Html, so a paragraph gets only one type. A list paragraph needs a
        ' ListID other than -1 and at least one element.
        If paragraph.IsCode(Stylesheet) Then
            Return ParagraphType.Code
        ElseIf paragraph.IsHtml(Stylesheet) Then
            Return ParagraphType.Html
        ElseIf paragraph.Format.ListID <> -1 And paragraph.Elements.Count <> 0 Then
            Return ParagraphType.List
        Else
            Return ParagraphType.Normal
        End If
    End Function

End Module
