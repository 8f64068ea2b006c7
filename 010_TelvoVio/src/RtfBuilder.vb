' Converts Markdown to RTF text by using CommonMark's parser and replacing its output step with
' this builder's own writer. Along the way it collects the images and HTML blocks it meets.
' BuildWithImages creates a fresh builder for each call, hooks BlocksToRtf in as the
' OutputDelegate, runs the conversion, and packs the text and collected Images into an Rtf. Blocks
' and inlines are walked without recursion, using explicit stacks that hold the closing literal to
' write and the sibling to resume at. OrdererdListCreated numbers each ordered list and is passed
' to AddRtfHeader when a header is requested.
Imports DCSoft.RTF
Imports CommonMark
Imports CommonMark.Syntax
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' Result of a conversion: the RTF text and the images whose INCLUDEPICTURE fields appear in it, in
''' the order they were written.
''' </summary>
Public Class Rtf

    Public Property Text As String

    Public Property Images As IEnumerable(Of ImageInfo)

End Class

Public Class RtfBuilder
    ''' <summary>
    ''' Placeholder path written into the INCLUDEPICTURE field for an HTML block. The HTML itself is
    ''' kept as an Html entry in Images.
    ''' </summary>
    Public Const HtmlEmbeddedInfoPath As String = "html_embedded"

    ''' <summary>
    ''' Number of ordered lists seen so far. It starts at 0 and is incremented before use, so the
    ''' first ordered list gets number 1.
    ''' </summary>
    Private OrdererdListCreated As Integer = 0

    ''' <summary>
    ''' Number given to each ordered list block, so its items keep it after nested lists.
    ''' </summary>
    Private ReadOnly ListNumbers As New Dictionary(Of Block, Integer)

    Public Shared Function BuildWithImages(markdown As String, rootDirectory As DirectoryInfo, Optional withHeader As Boolean = False) As Rtf
        ' Works on a clone so the shared default settings are not changed by setting
        ' OutputDelegate.
        Dim settings = CommonMarkSettings.Default.Clone()
        Dim builder = New RtfBuilder(rootDirectory)

        ' The lambda captures this call's builder and passes the outer settings, ignoring the ones
        ' the delegate receives.
        settings.OutputDelegate = Sub(block, writer, stngs) builder.BlocksToRtf(writer, block, settings)

        ' TrimEnd removes the trailing line break left by the last WriteLine.
        Dim converted = CommonMarkConverter.Convert(markdown, settings).TrimEnd()
        Dim rtf = New Rtf With {.Images = builder.Images}
        If withHeader Then
            ' The header is added only after conversion, because the count of ordered lists is
            ' known only once every block has been written.
            rtf.Text = converted.AddRtfHeader(builder.OrdererdListCreated)
        Else
            rtf.Text = converted
        End If
        Return rtf
    End Function

    ''' <summary>
    ''' Entries are added in document order, matching the order of the INCLUDEPICTURE fields in the
    ''' text.
    ''' </summary>
    Property Images As New List(Of ImageInfo)

    Private ReadOnly RootDirectory As DirectoryInfo  ' Para poder inferir la ruta completa en función de la relativa.

    ' Constructor privado, porque obliga llamar a BuildWithImages
    Private Sub New(rootDir As DirectoryInfo)
        RootDirectory = rootDir
    End Sub

    Private Sub BlocksToRtf(writer As TextWriter, block As Block, settings As CommonMarkSettings)
        BlocksToRtfInner(writer, block, settings)
    End Sub

    ''' <summary>
    ''' Walks the block tree iteratively. When a block has children, an entry is pushed holding its
    ''' closing literal, its next sibling and the current tightness, and the walk moves to the first
    ''' child. When a branch runs out, entries are popped to write the closing text and resume. The
    ''' tight flag is the childtight value of the parent, so paragraphs inside block quotes and list
    ''' items are written without their own group.
    ''' </summary>
    Private Sub BlocksToRtfInner(writer As TextWriter, block As Block, settings As CommonMarkSettings)
        ' Since "inner" blocks are usually more numerous than top-level ones,
        ' we'll have these two stacks of stuff to avoid recursion -- we 'switch'
        ' to a new target instead of recursing, and push the current one on a stack,
        ' so that we can return to it later to finish the element
        Dim blockstack As Stack(Of BlockStackEntry) = New Stack(Of BlockStackEntry)()
        Dim inlinestack As Stack(Of InlineStackEntry) = New Stack(Of InlineStackEntry)()
        Dim recurse As Boolean
        Dim childLiteral As String = Nothing
        Dim tight As Boolean = False
        Dim childtight As Boolean = False
        Dim trackSrcPos As Boolean = settings.TrackSourcePosition
        While block IsNot Nothing

            ' we'll use this to avoid recursing in some cases
            recurse = False

            Select Case block.Tag
                Case BlockTag.Document
                    childLiteral = Nothing
                    childtight = False
                    recurse = True

                Case BlockTag.Paragraph
                    ' In a tight container, the paragraph writes only its inlines. A \par is added
                    ' only between consecutive paragraphs, and the parent's closing literal ends
                    ' the last one.
                    If tight Then
                        ' skip opening paragraph tag
                        InlinesToHtml(writer, block.InlineContent, settings, inlinestack)
                        If block.NextSibling IsNot Nothing AndAlso block.NextSibling.Tag = BlockTag.Paragraph Then writer.Write("\par ")
                    Else
                        writer.Write("{\pard ")
                        InlinesToHtml(writer, block.InlineContent, settings, inlinestack)
                        writer.WriteLine("\par}")
                    End If

                Case BlockTag.BlockQuote
                    ' Use this Style
                    writer.Write($"{{\pard\{StyleNumber(RtfStyles.Quote).AddSpace}")
                    ' Written when this block's stack entry pops, after all its children, closing
                    ' the group opened above.
                    childLiteral = "\par}" & vbCrLf
                    childtight = True
                    recurse = True

                Case BlockTag.ListItem
                    Dim ListStyle = If(block.ListData.ListType = ListType.Ordered, RtfStyles.OrderedList, RtfStyles.BulletList)
                    ' An item takes its parent list's number from ListNumbers. Bullet lists are
                    ' not stored there, so their items fall back to the current count. For
                    ' example, if ordered list A gets 1 and a nested ordered list gets 2, the
                    ' later items of A still use 1.
                    Dim listNumber As Integer = If(block.Parent IsNot Nothing AndAlso ListNumbers.ContainsKey(block.Parent), ListNumbers(block.Parent), OrdererdListCreated)
                    writer.Write($"{{\pard{ListStyle.ListStyle(listNumber)} ")
                    childLiteral = "\par}" & vbCrLf
                    childtight = True
                    recurse = True

                Case BlockTag.List
                    ' Each ordered list gets a new number and is recorded under its block, so its
                    ' items keep the number even after nested ordered lists raise the count.
                    OrdererdListCreated += If(block.ListData.ListType = ListType.Ordered, 1, 0)
                    If block.ListData.ListType = ListType.Ordered Then ListNumbers(block) = OrdererdListCreated
                    recurse = True

                Case BlockTag.AtxHeading, BlockTag.SetextHeading
                    ' Use this style
                    Dim heading = block.Heading
                    Dim level = heading.Level
                    writer.Write($"{{\pard\{StyleNumber(level.ToHeaderStyle()).AddSpace}")
                    InlinesToHtml(writer, block.InlineContent, settings, inlinestack)
                    writer.WriteLine("\par}")
                    ' A heading has no block children, so its pushed entry pops at once. The
                    ' literal it writes is empty, because childLiteral is reset after every push.
                    recurse = True

                Case BlockTag.FencedCode, BlockTag.IndentedCode
                    ' Each code line becomes its own paragraph in the code style. Trimming the
                    ' surrounding line breaks first avoids empty paragraphs at the start and end.
                    For Each posicion In block.StringContent.ToString.TrimCrLf.Lineas
                        writer.Write($"{{\pard\{StyleNumber(RtfStyles.Code).AddSpace}")
                        writer.Write(posicion.GetRtfString)
                        writer.WriteLine("\par}")
                    Next
                ' HTML blocks are not converted. A placeholder picture field is written, and the
                ' raw HTML is stored as an Html image for whatever later processes Images.
                Case BlockTag.HtmlBlock
                    writer.Write("{\field{\*\fldinst{INCLUDEPICTURE """)
                    writer.Write(HtmlEmbeddedInfoPath)
                    writer.Write(""" MERGEFORMAT \\d }}}") ' <--  Algunas aplicaciones, como Word, lanzan un error tras insertar una imagen con \INCLUDEPICTURE, si la ruta no existe.
                    Dim text = block.StringContent.ToString
                    Dim image As New ImageInfo With {.Type = ImageInfoTypes.Html, .Text = text}
                    Images.Add(image)
                ' Reference definitions produce no output.
                Case BlockTag.ReferenceDefinition
                Case BlockTag.HorizontalRuler
                    writer.WriteLine("{\pard\brdrb\brdrs\par}")
                Case Else
                    ' Any block tag not handled above stops the conversion with an exception.
                    Throw New CommonMarkException("Block type " & Convert.ToString(CType(block.Tag, Byte)) & " is not supported.", block)
            End Select

            If recurse Then
                ' The parent's tightness is saved here, and the children switch to childtight
                ' until this entry pops.
                blockstack.Push(New BlockStackEntry(childLiteral, block.NextSibling, tight))
                childLiteral = String.Empty
                tight = childtight
                block = block.FirstChild
            ElseIf block.NextSibling IsNot Nothing Then
                ' no recursion, so just go to the next sibling -- siblings
                ' are more common than children, so this probably won't
                ' cause the stack to blow up
                block = block.NextSibling
            Else
                ' if we don't recurse and there are no more siblings, we
                ' pop the stack, which gives us either a new block and target
                ' to process or a null block/target pair, which means
                ' we're done with the list and should continue with items
                ' higher up the stack
                block = Nothing
            End If

            ' if block is null, we've reached the end of a list and should
            ' pop the stack until it's null or we can proceed.
            While block Is Nothing AndAlso blockstack.Count > 0
                ' Closes the finished parent and resumes at its next sibling with the parent's
                ' tightness. Popping continues while those siblings are missing too.
                Dim popped = blockstack.Pop()
                writer.Write(popped.Literal)
                tight = popped.IsTight
                block = popped.Target
            End While
        End While
    End Sub

    ''' <summary>
    ''' Despite its name, writes the inlines as RTF, using the same stack technique as the block
    ''' walk. The caller's stack is reused, and every entry pushed here is popped before the method
    ''' returns. literalStyle counts style groups opened by raw HTML tags, and any still open at the
    ''' end are closed after the loop.
    ''' </summary>
    Private Sub InlinesToHtml(writer As TextWriter, inline As Inline, settings As CommonMarkSettings, stack As Stack(Of InlineStackEntry))
        Dim resolver As Func(Of String, String) = settings.UriResolver
        Dim isWithinLink As Boolean = False
        Dim childIsWithinLink As Boolean = False
        Dim recurse As Boolean = False
        Dim literal As String = Nothing
        Dim literalStyle As Integer = 0
        While inline IsNot Nothing
            recurse = False

            Select Case inline.Tag
                Case InlineTag.String
                    writer.EscapeRtf(inline.LiteralContentValue)

                Case InlineTag.LineBreak
                    ' Both kinds of break become a single space, so line breaks never split the
                    ' paragraph.
                    writer.Write(" ")

                Case InlineTag.SoftBreak
                    writer.Write(" ")

                Case InlineTag.Code

                    writer.Write($"{{\{StyleNumber(RtfStyles.Code).AddSpace}")
                    writer.EscapeRtf(inline.LiteralContentValue)
                    writer.WriteLine("}")

                Case InlineTag.RawHtml
                    ' Only the exact tags "<s>", "<u>" and "<mark>" open a style group. Any other
                    ' raw HTML is written as text in the RawHtml style.
                    Dim htmlTag = Content(inline.LiteralContentValue)
                    If htmlTag = "<s>" Then
                        literalStyle += 1
                        writer.Write($"{{{RtfCode(RtfStyles.Strike).AddSpace}")
                    ElseIf htmlTag = "<u>" Then
                        literalStyle += 1
                        writer.Write($"{{{RtfCode(RtfStyles.Underline).AddSpace}")
                    ElseIf htmlTag = "<mark>" Then
                        literalStyle += 1
                        writer.Write($"{{\{StyleNumber(RtfStyles.Mark).AddSpace}")
                    ElseIf (New String() {"</s>", "</u>", "</mark>"}).Contains(htmlTag) And literalStyle > 0 Then
                        literalStyle -= 1
                        writer.Write("}")
                    Else
                        writer.Write($"{{\{StyleNumber(RtfStyles.RawHtml).AddSpace}")
                        writer.Write(htmlTag)
                        writer.Write("}")
                    End If

                Case InlineTag.Link
                    ' A link inside a link cannot be a second field, so the inner one is written
                    ' as bracketed text inside the outer field's result.
                    If isWithinLink Then
                        ' Collapse Link

                        writer.Write("[")
                        literal = "]"
                        childIsWithinLink = True
                        recurse = True
                    Else
                        ' Builds a HYPERLINK field with the escaped URL. The title, when present,
                        ' is added as the \o switch.
                        writer.Write($"{{\field {{\*\fldinst{{\cf0 HYPERLINK {Chr(34)}")
                        writer.EscapeUrl(inline.TargetUrl)
                        writer.Write(Chr(34))

                        If inline.LiteralContentValue.Length > 0 Then
                            writer.Write(" \\o """)
                            writer.EscapeRtf(inline.LiteralContentValue)
                            writer.Write(Chr(34))
                        End If
                        writer.Write("}}")

                        ' The children form the underlined, colored field result. The literal
                        ' "}}}" closes the inner group, the fldrslt group and the field.
                        writer.Write($"{{\fldrslt{{\ul\cf3 ")
                        recurse = True
                        childIsWithinLink = True
                        literal = "}}}"
                    End If

                Case InlineTag.Image
                    ' The path is resolved against the root directory, the tooltip comes from the
                    ' title, and the text is the literal content of the first child, or empty when
                    ' there is none.
                    Dim info As New ImageInfo With
                {
                    .Path = FullPathOf(inline.TargetUrl),
                    .ToolTip = Content(inline.LiteralContentValue),
                    .Text = If(inline.FirstChild Is Nothing, String.Empty, inline.FirstChild.LiteralContent)
                }

                    writer.Write("{\field{\*\fldinst{INCLUDEPICTURE """)
                    writer.EscapeUrl(info.Path)
                    writer.Write(""" MERGEFORMAT \\d }}}") ' <--  Algunas aplicaciones, como Word, lanzan un error tras insertar una imagen con \INCLUDEPICTURE, si la ruta no existe.
                    Images.Add(info)
                Case InlineTag.Strong
                    writer.Write($"{{{RtfCode(RtfStyles.Bold).AddSpace}")
                    literal = "}"
                    ' Strong and Emphasis pass the current link state to their children, so links
                    ' nested inside them inside a link still collapse.
                    childIsWithinLink = isWithinLink
                    recurse = True

                Case InlineTag.Emphasis
                    writer.Write($"{{{RtfCode(RtfStyles.Italic).AddSpace}")
                    literal = "}"
                    recurse = True
                    childIsWithinLink = isWithinLink

                Case InlineTag.Strikethrough ' We include Strikethrough
                    writer.Write("{\strike ")
                    recurse = True
                    childIsWithinLink = isWithinLink
                    literal = "}"
                Case Else
                    Throw New CommonMarkException("Inline type " & Convert.ToString(CType(inline.Tag, Byte)) & " is not supported.", inline)
            End Select

            If recurse Then
                ' The link state is saved with the entry so it is restored when this inline's
                ' children are finished.
                stack.Push(New InlineStackEntry(literal, inline.NextSibling, isWithinLink))
                isWithinLink = childIsWithinLink
                inline = inline.FirstChild
            ElseIf inline.NextSibling IsNot Nothing Then
                inline = inline.NextSibling
            Else
                inline = Nothing
            End If

            While inline Is Nothing AndAlso stack.Count > 0
                Dim popped = stack.Pop()
                writer.Write(popped.Literal)
                inline = popped.Target
                isWithinLink = popped.IsWithinLink
            End While
        End While
        ' Closes raw HTML style groups left open. For example, "<u>word" with no "</u>" leaves
        ' literalStyle at 1, so one "}" is written here.
        writer.Write(StrDup(literalStyle, "}"))
    End Sub

    ''' <summary>
    ''' Writes only the text of the inlines, with breaks as new lines and no formatting. startlevel
    ''' stops popping at the entries the caller already had on the shared stack, leaving them
    ''' untouched.
    ''' </summary>
    Private Sub InlinesToPlainText(writer As TextWriter, inline As Inline, stack As Stack(Of InlineStackEntry))
        Dim isWithinLink As Boolean = False
        Dim childIsWithinLink As Boolean = False
        Dim recurse As Boolean = False
        Dim literal As String = Nothing
        Dim startlevel = stack.Count

        While inline IsNot Nothing
            recurse = False

            Select Case inline.Tag
                ' Code spans and raw HTML are written as escaped plain text.
                Case InlineTag.String,
                 InlineTag.Code, InlineTag.RawHtml
                    writer.EscapeRtf(inline.LiteralContentValue)

                Case InlineTag.LineBreak, InlineTag.SoftBreak
                    writer.WriteLine()

                Case InlineTag.Link
                    If isWithinLink Then
                        ' collapse the link
                        writer.Write("[")
                        recurse = True
                        childIsWithinLink = True
                        literal = "]"
                    Else
                        recurse = True
                        childIsWithinLink = True
                        literal = ""
                    End If

                ' Images are entered like links, so only the text of their children is written.
                Case InlineTag.Image
                    recurse = True
                    childIsWithinLink = True
                    literal = ""

                Case InlineTag.Strong, InlineTag.Emphasis, InlineTag.Strikethrough ' We include Strikethrough
                    literal = ""
                    childIsWithinLink = isWithinLink
                    recurse = True

                Case Else
                    Throw New CommonMarkException("Inline type " & Convert.ToString(CType(inline.Tag, Byte)) & " is not supported.", inline)
            End Select

            If recurse Then
                stack.Push(New InlineStackEntry(literal, inline.NextSibling, isWithinLink))
                isWithinLink = childIsWithinLink
                inline = inline.FirstChild
            ElseIf inline.NextSibling IsNot Nothing Then
                inline = inline.NextSibling
            Else
                inline = Nothing
            End If

            While inline Is Nothing AndAlso stack.Count > startlevel
                Dim popped = stack.Pop()
                writer.Write(popped.Literal)
                inline = popped.Target
                isWithinLink = popped.IsWithinLink
            End While
        End While
    End Sub

    ''' <summary>
    ''' Saved state for a block being descended into: the text that closes it, the sibling to
    ''' continue with, and the parent's tightness.
    ''' </summary>
    Private Structure BlockStackEntry
        Public Sub New(literalValue As String, targetValue As Block, isTightValue As Boolean)
            Literal = literalValue
            Target = targetValue
            IsTight = isTightValue
        End Sub

        Public ReadOnly Literal As String
        Public ReadOnly Target As Block
        Public ReadOnly IsTight As Boolean
    End Structure

    ''' <summary>
    ''' Saved state for an inline being descended into: its closing text, the sibling to resume at,
    ''' and whether the walk was inside a link.
    ''' </summary>
    Private Structure InlineStackEntry
        Public Sub New(literalValue As String, targetValue As Inline, isWithinLinkValue As Boolean)
            Literal = literalValue
            Target = targetValue
            IsWithinLink = isWithinLinkValue
        End Sub

        Public ReadOnly Literal As String
        Public ReadOnly Target As Inline
        Public ReadOnly IsWithinLink As Boolean
    End Structure

    ''' <summary>
    ''' Relative paths are combined with RootDirectory into a full path. Absolute paths, or any path
    ''' when there is no root directory, are returned unchanged.
    ''' </summary>
    Private Function FullPathOf(path As String) As String
        If RootDirectory IsNot Nothing AndAlso path.IsRelativePath Then
            Return RootDirectory.Combine(path).FullName ' Ojo! En desarrollo no pasa nada, pero en producción se adjunta la imagen, y al gestionar el cambio de versión se elimina la carpeta adjuntos e imágenes; se pierde la ruta relativa. Habría que inspeccionar los recursos de un Markdown y cuando se borra una imagen, quitarla de Adjuntos.
        End If
        Return path
    End Function

End Class
