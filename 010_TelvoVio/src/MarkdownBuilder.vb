' Converts an RTF string into Markdown text. Build creates a single-use builder over a
' StringBuilder, and Read loads the RTF into a DOM and walks its elements. Each paragraph gets a
' prefix: a list bullet or number, or a sign mapped from its style. Text runs open and close
' inline marks through FormatStack. Hyperlink fields become numbered reference links, collected in
' Links and written after the body. INCLUDEPICTURE fields are matched in order against the
' supplied images, with WritedImages counting how many have been written.
Imports System.IO
Imports System.Text
Imports Sydadex.Sql

Public NotInheritable Class MarkdownBuilder
    Private ReadOnly Writer As TextWriter
    Private ReadOnly Images As IEnumerable(Of ImageInfo)
    Private ReadOnly RootDirectory As DirectoryInfo
    ''' <summary>
    ''' Assigned once by Read; a non-null value means the builder was already used, and a second
    ''' Read throws.
    ''' </summary>
    Private Dom As RtfDomParser.RTFDomDocument
    ''' <summary>
    ''' Reference-style link definitions such as [1]: a.md "Title", written as a block after the
    ''' body.
    ''' </summary>
    Private ReadOnly Links As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Counts the images written; it is also the index of the next entry in Images, so Images must
    ''' follow document order.
    ''' </summary>
    Private WritedImages As Integer = 0
    ''' <summary>
    ''' Inline marks that are currently open, with the innermost on top; closing a mark also closes
    ''' every mark pushed after it.
    ''' </summary>
    Private ReadOnly FormatStack As Stack(Of MarkdownMarks) = New Stack(Of MarkdownMarks)

    Public Shared Function Build(rtf As String, rootDirectory As DirectoryInfo, images As IEnumerable(Of ImageInfo)) As String
        Dim out = New StringBuilder
        Dim builder As MarkdownBuilder = New MarkdownBuilder(out, rootDirectory, images)

        builder.Read(rtf)

        ' TrimEnd drops the trailing blank lines that the last paragraph and the link block leave
        ' behind.
        Return out.ToString.TrimEnd
    End Function

    Private Sub New(ByVal out As StringBuilder, rootDirectory As DirectoryInfo, images As IEnumerable(Of ImageInfo))
        Me.New(New StringWriter(out))

        Me.Images = images
        Me.RootDirectory = rootDirectory
    End Sub

    Private Sub New(out As TextWriter)
        Me.Writer = out
    End Sub

    Private Sub Read(rtf As String)
        Me.Read(New StringReader(rtf))
    End Sub

    Private Sub Read(rtf As TextReader)
        ' Single-use guard: Dom, Links and the image counter are never reset for a second
        ' document.
        If Me.Dom IsNot Nothing Then
            Throw New Sql.SydadexException(Common.Language.Literals.EachMarkdownbuilderCanOnlyBeUsedOnce)
        End If

        Me.Dom = New RtfDomParser.RTFDomDocument
        Me.Dom.Load(rtf)

        Me.Links.Clear()

        Me.FormatDocument(Me.Dom)

        ' A nonzero count converts to True; the two WriteLine calls leave a blank line between the
        ' body and the link definitions.
        If Me.Links.Count Then
            Me.Writer.WriteLine()
            Me.Writer.WriteLine()

            Me.Links.ForEach(Sub(s)
                                Me.Writer.WriteLine(s)
                             End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Tracks the previous paragraph's type to write block transitions. Leaving a list or HTML
    ''' block adds a blank line, leaving code writes the closing fence and a blank line, and
    ''' entering code writes the opening fence. Top-level non-paragraph elements go through
    ''' FormatElement and do not change the tracked type.
    ''' </summary>
    Private Sub FormatDocument(e As RtfDomParser.RTFDomDocument)
        Dim type As ParagraphType = ParagraphType.Normal

        For Each item In Me.Dom.Elements
            If TypeOf item Is RtfDomParser.RTFDomParagraph Then
                Dim paragraph = CType(item, RtfDomParser.RTFDomParagraph)
                Dim itemParagraphType = paragraph.ParagrpahType(Me.Dom.Stylesheet)

                If type = ParagraphType.List And itemParagraphType <> ParagraphType.List Then
                    Writer.WriteLine()
                ElseIf type = ParagraphType.Code And itemParagraphType <> ParagraphType.Code Then
                    Writer.WriteLine(MarkdownMarks.Code.CloseSign)
                    Writer.WriteLine()
                ElseIf type = ParagraphType.Html And itemParagraphType <> ParagraphType.Html Then
                    Writer.WriteLine()
                End If

                If itemParagraphType = ParagraphType.Code And type <> ParagraphType.Code Then
                    Writer.WriteLine(MarkdownMarks.Code.Opensign)
                End If

                Me.FormatParagraph(paragraph)
                type = itemParagraphType
            Else
                Me.FormatElement(item)
            End If
        Next

        ' A document that ends inside a code block gets one more fence line written after its last
        ' paragraph.
        If type = ParagraphType.Code Then
            Writer.WriteLine(MarkdownMarks.Code.Opensign)
        End If
    End Sub

    Private Sub FormatElementList(elements As RtfDomParser.RTFDomElementList)
        For Each item In elements
            Me.FormatElement(item)
        Next
    End Sub

    ''' <summary>
    ''' Dispatches on runtime type, and the first matching branch wins. Element types that match no
    ''' branch produce no output.
    ''' </summary>
    Private Sub FormatElement(e As RtfDomParser.RTFDomElement)
        If TypeOf e Is RtfDomParser.RTFDomParagraph Then
            Me.FormatParagraph(CType(e, RtfDomParser.RTFDomParagraph))

        ElseIf TypeOf e Is RtfDomParser.RTFDomText Then
            Me.FormatText(CType(e, RtfDomParser.RTFDomText))

        ElseIf TypeOf e Is RtfDomParser.RTFDomField Then
            Me.FormatField(CType(e, RtfDomParser.RTFDomField))

        ElseIf TypeOf e Is RtfDomParser.RTFDomElementContainer Then
            Me.FormatElementContainer(CType(e, RtfDomParser.RTFDomElementContainer))

        ElseIf TypeOf e Is RtfDomParser.RTFDomImage Then
            Me.FormatImage(CType(e, RtfDomParser.RTFDomImage))
        End If
    End Sub

    Private Sub FormatParagraph(paragraph As RtfDomParser.RTFDomParagraph)
        Dim type As ParagraphType = paragraph.ParagrpahType(Me.Dom.Stylesheet)
        Dim texts As List(Of RtfDomParser.RTFDomText) = New List(Of RtfDomParser.RTFDomText)

        texts.AddRange(From e In paragraph.Elements
                       Where TypeOf e Is RtfDomParser.RTFDomText
                       Select CType(e, RtfDomParser.RTFDomText))

        Dim sign As MarkdownMarks = MarkdownMarks.None

        If texts.Count Then
            ' The paragraph style comes from the first text run's stylesheet index. Its name is
            ' matched against each MarkdownMarks value's StyleSheetName, and FirstOrDefault yields
            ' the enum's default value when none matches.
            Dim styleSheetIndex As Integer = texts.First.Format.StylesheetIndex
            Dim styleName As String = Me.Dom.Stylesheet.GetStyleName("s", styleSheetIndex)

            sign = CType([Enum].GetValues(GetType(MarkdownMarks)), IEnumerable(Of MarkdownMarks)).
                                             Where(Function(m) m.StyleSheetName = styleName).
                                             FirstOrDefault
        End If

        ' A list override that resolves to any list other than the first list-table entry gives
        ' numbered items. Otherwise the item is a "- " bullet. Each numbered item writes
        ' LevelStartAt and then increments it on the shared list object, so a list starting at 1
        ' yields "1. ", "2. ", "3. ".
        If type = ParagraphType.List Then
            ' The ?. operator leaves listID as Nothing when the override is not found, and the
            ' item falls back to a bullet.
            Dim listID As Integer? = Me.Dom.ListOverrideTable.GetByID(paragraph.Format.ListID)?.ListID
            Dim list As RtfDomParser.RTFList = If(listID Is Nothing, Nothing, Me.Dom.ListTable.GetByID(listID))

            If list Is Nothing OrElse list Is Me.Dom.ListTable(0) Then
                Me.Writer.Write("- ")
            Else
                Me.Writer.Write(list.LevelStartAt & ". ")
                list.LevelStartAt += 1
            End If

        ElseIf sign <> MarkdownMarks.None Then
            Me.Writer.Write(sign.DescriptionAttribute)
        End If

        Me.FormatElementList(paragraph.Elements)
        ' Marks still open at the end of the paragraph are closed here, so inline formatting never
        ' spans paragraphs.
        Me.CloseOpenedMarks()

        Me.Writer.WriteLine()

        ' Only normal paragraphs get an extra blank line; consecutive list, code and HTML lines
        ' stay adjacent.
        If type = ParagraphType.Normal Then
            Me.Writer.WriteLine()
        End If
    End Sub

    Private Sub FormatField(field As RtfDomParser.RTFDomField)
        ' For a hyperlink with exactly two children, the result child (1) is written first as
        ' "[text]", then the instruction child (0) as "[n]", giving "[text][n]". Picture fields
        ' render only their instruction, and other fields are dropped.
        If field.InnerText.StartsWith("HYPERLINK") And field.Elements.Count = 2 Then
            Me.FormatElement(field.Elements(1))
            Me.FormatElement(field.Elements(0))

        ElseIf field.InnerText.StartsWith("INCLUDEPICTURE") And field.Elements.Count Then
            Me.FormatElement(field.Elements(0))
        End If
    End Sub

    Private Sub FormatElementContainer(container As RtfDomParser.RTFDomElementContainer)
        ' The field result's inner text is written raw inside brackets as the link text, without
        ' escaping.
        If container.Name = "fldrslt" Then
            Me.Writer.Write("[")
            Me.Writer.Write(container.InnerText)
            Me.Writer.Write("]")

        ElseIf container.InnerText.StartsWith("HYPERLINK ") And container.Name = "fldinst" Then
            ' Quoted strings from the instruction: the first is the target, and an optional second
            ' (only when there are exactly two) is the title.
            Dim info As List(Of String) = container.InnerText.ExtraeContenidoEntrecomillado.ToList

            If info.Count Then
                ' The number is Links.Count + 1, so links are numbered from 1. For example, the
                ' third link with "a.md" "T" writes [3] and stores [3]: a.md "T".
                Dim index As String = String.Format("[{0}]", Me.Links.Count + 1)

                Me.Writer.Write(index)

                index &= ": " + info.First.Trim

                If info.Count = 2 Then
                    index &= String.Format(" ""{0}""", info.Last.Trim)
                End If

                Me.Links.Add(index)
            End If

        ElseIf container.InnerText.StartsWith("INCLUDEPICTURE ") And container.Name = "fldinst" Then
            Dim info As List(Of String) = container.InnerText.ExtraeContenidoEntrecomillado.ToList
            Dim image As ImageInfo = Nothing

            ' Images are matched by position: the n-th picture must name the n-th ImageInfo's
            ' path, compared with backslashes turned into slashes, or the call throws. With no
            ' list, or once the list is used up, an ImageInfo is built from the quoted path.
            If Me.Images IsNot Nothing AndAlso Me.Images.Count > Me.WritedImages Then
                image = Me.Images.ElementAt(Me.WritedImages)

                If image.Path.Replace("\", "/") <> info.FirstOrDefault.Replace("\", "/") Then
                    Throw New Sql.SydadexException(Common.Language.Literals.ImagesNotWellSorted)
                End If
            Else
                image = New ImageInfo With {
                    .Path = info.FirstOrDefault
                }
            End If

            ' Missing alt text is filled from a literal formatted with the 1-based image number;
            ' the third image gets 3. This sets Text on the supplied ImageInfo itself.
            If image.Text.IsNullOrEmpty Then
                image.Text = String.Format(Common.Language.Literals.ImageParameter, Me.WritedImages + 1)
            End If

            Me.Writer.Write(image.ToMarkDown(Me.RootDirectory))

            Me.WritedImages += 1
        End If
    End Sub

    Private Sub FormatText(text As RtfDomParser.RTFDomText)
        ' Character style names come from the cs index. The code style is cleared inside code
        ' paragraphs, so fenced blocks get no inline code marks.
        Dim styleName As String = Me.Dom.Stylesheet.GetStyleName("cs", text.Format.CStylesheetIndex)

        If styleName = MarkdownMarks.Code.CStyleSheetName Then
            If TypeOf text.Parent Is RtfDomParser.RTFDomParagraph AndAlso
                CType(text.Parent, RtfDomParser.RTFDomParagraph).IsCode(Me.Dom.Stylesheet) Then
                styleName = String.Empty
            End If
        End If

        ' Passing False closes a mark, which also closes the marks above it on the stack; later
        ' calls reopen those that still apply. A bold-italic run followed by an italic-only run
        ' gives **_a_**_b_.
        Me.ApplyMark(MarkdownMarks.Bold, text.Format.Bold)
        Me.ApplyMark(MarkdownMarks.Emphasis, text.Format.Italic)
        Me.ApplyMark(MarkdownMarks.Strike, text.Format.Strikeout)
        Me.ApplyMark(MarkdownMarks.Underline, text.Format.Underline)

        Me.ApplyMark(MarkdownMarks.Mark, styleName = MarkdownMarks.Mark.CStyleSheetName)
        Me.ApplyMark(MarkdownMarks.Code, styleName = MarkdownMarks.Code.CStyleSheetName)
        Me.ApplyMark(MarkdownMarks.RawHtml, styleName = MarkdownMarks.RawHtml.CStyleSheetName)

        Dim innertext As String = text.InnerText
        ' A single trailing space is moved outside the marks: it is trimmed, the open marks are
        ' closed, and then the space is written. So "bold " becomes **bold** followed by the
        ' space. A run that is only one character is written as is.
        Dim lastSpace As Boolean = innertext.Length > 1 And innertext.Last = " "

        If lastSpace Then
            innertext = innertext.Substring(0, innertext.Length - 1)
        End If

        For Each c As Char In innertext
            ' Escapable characters are prefixed with a backslash, except while the RawHtml mark is
            ' open.
            If ExtensionesdeMarkdownMarks.EscapableChars.Contains(c) And Not Me.FormatStack.Contains(MarkdownMarks.RawHtml) Then
                Me.Writer.Write("\")
            End If

            Me.Writer.Write(c)
        Next

        If lastSpace Then
            Me.CloseOpenedMarks()

            Me.Writer.Write(" ")
        End If
    End Sub

    Private Sub FormatImage(image As RtfDomParser.RTFDomImage)

    End Sub


    Private Sub ApplyMark(mark As MarkdownMarks, open As Boolean)
        If open Then
            Me.Open(mark)
        Else
            Me.Close(mark)
        End If
    End Sub

    Private Sub Open(mark As MarkdownMarks)
        ' Reopening a mark that is already open writes nothing, so consecutive runs with the same
        ' formatting share one pair of delimiters.
        If Me.FormatStack.Contains(mark) Then Exit Sub

        Me.FormatStack.Push(mark)

        Me.Writer.Write(mark.Opensign)
    End Sub

    Private Sub Close(mark As MarkdownMarks)
        ' Pops until the mark is gone, writing each closing sign in reverse order so delimiters
        ' nest. Nothing happens if the mark is not open.
        While Me.FormatStack.Contains(mark)
            Dim current As MarkdownMarks = Me.FormatStack.Pop

            Me.Writer.Write(current.CloseSign)
        End While
    End Sub

    Private Sub CloseOpenedMarks()
        ' Closes the top mark repeatedly until the stack is empty.
        While Me.FormatStack.Count
            Me.Close(Me.FormatStack.Peek)
        End While
    End Sub

End Class
