' Turns a template written in a small bracket markup into an XSLT 1.0 stylesheet that outputs
' text, and applies that stylesheet to an XML document. TextoXSLT scans the template with one
' regex helper per tag kind and always takes the earliest tag. It wraps the literal text between
' tags in CDATA and replaces each tag with an XSLT element. AgregaDeclaracionXSLT then wraps the
' result in the stylesheet skeleton. TransformarXML compiles that text through XSLT and returns
' the template unchanged whenever compiling or transforming fails.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Xml.XPath
Imports System.Xml.Xsl

Namespace General


    Public Class Bngml

        ''' <summary>
        ''' GetNames returns these in declaration order, which decides ties in TextoXSLT when two
        ''' tags start at the same position.
        ''' </summary>
        Public Enum TiposBNGMLTags
            valueof
            [if]
            last
            [foreach]
            fi
            endfor
        End Enum

        ''' <summary>
        ''' Template source, also returned as the fallback result of TransformarXML.
        ''' </summary>
        Dim CodigoBNGML As String

        Public Sub New(micodigo As String)
            Me.CodigoBNGML = micodigo
        End Sub

        Public Function TransformarXML(doc As System.Xml.XmlDocument) As String
            Dim transformador As XslCompiledTransform = XSLT()
            ' A Nothing document, or a stylesheet that failed to compile, gives back the raw
            ' template instead of raising an error.
            If transformador IsNot Nothing And doc IsNot Nothing Then
                Dim nv As XPathNavigator = doc.DocumentElement.CreateNavigator()
                Dim sw As New StringWriter()
                Try
                    ' The writer takes the stylesheet's xsl:output settings, so it emits plain
                    ' text with no XML declaration; any error during the transform also falls back
                    ' to the raw template.
                    transformador.Transform(nv, Nothing, XmlWriter.Create(sw, transformador.OutputSettings))
                    Return sw.ToString
                Catch ex As Exception
                    Return Me.CodigoBNGML
                End Try
            Else
                Return Me.CodigoBNGML
            End If
        End Function

        Private Function XSLT() As Xsl.XslCompiledTransform
            Dim _xslt As New Xsl.XslCompiledTransform

            Try
                Dim xmlDoc As New System.Xml.XmlDocument
                xmlDoc.LoadXml(TextoXSLT)
                ' The settings disable document() and enable script; converted text that is not
                ' well-formed XML makes LoadXml throw, and the result is Nothing.
                _xslt.Load(New XmlNodeReader(xmlDoc), New XsltSettings(False, True), Nothing)
            Catch ex As Exception
                Return Nothing
            End Try
            Return _xslt
        End Function

        Public Function TextoXSLT() As String
            ' An underscore directly before CR LF is dropped together with the break, joining the
            ' two lines.
            Dim tmp = Me.CodigoBNGML.Replace("_" & vbCrLf, "")
            Dim r As String = ""
            Dim lista As New ArrayList()
            For Each s As String In [Enum].GetNames(New TiposBNGMLTags().GetType)
                lista.Add(New claseBNGRegEx(s))
            Next

            While tmp <> ""
                Dim masPcoMatch As claseBNGRegEx = Nothing
                ' Each helper re-matches the remaining text and the earliest match wins; on an
                ' equal index the helper earlier in the list is kept because the comparison is
                ' strict.
                For Each p As claseBNGRegEx In lista
                    p.CodigoBNGML = tmp
                    If p.PrimerMatch Is Nothing Then Continue For
                    If masPcoMatch Is Nothing Then
                        masPcoMatch = p
                    ElseIf p.PrimerMatch.Index < masPcoMatch.PrimerMatch.Index Then
                        masPcoMatch = p
                    End If
                Next

                If masPcoMatch IsNot Nothing Then
                    Dim m As Match = masPcoMatch.PrimerMatch

                    Dim c As String = Left(tmp, m.Index)
                    tmp = tmp.Substring(m.Index + m.Length)
                    If c <> "" Then
                        ' A "]]>" inside literal text would close the CDATA early, so it is split
                        ' across two sections: "a]]>b" becomes <![CDATA[a]]]]><![CDATA[>b]]>.
                        r &= "<![CDATA[" & c.Replace("]]>", "]]]]><![CDATA[>") & "]]>"
                    End If
                    ' Tag markup is added unescaped, so openers such as {{...}} and ¿¿...?? must
                    ' be paired with |} and |? for the stylesheet to load.
                    r &= masPcoMatch.XMLTag
                Else
                    r &= "<![CDATA[" & tmp.Replace("]]>", "]]]]><![CDATA[>") & "]]>"
                    tmp = ""
                End If
            End While
            Return AgregaDeclaracionXSLT(r)
        End Function

        Private Function AgregaDeclaracionXSLT(innerText As String) As String
            Dim nsXSL = "http://www.w3.org/1999/XSL/Transform"
            Dim doc As New XmlDocument()
            '=== generates: <xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform"/>
            Dim NodoInicial As XmlElement = DirectCast(doc.CreateNode(XmlNodeType.Element, "xsl", "stylesheet", nsXSL), XmlElement)
            NodoInicial.SetAttribute("version", "1.0")
            '=== generates: <xsl:template match="ROOT" xml:space="preserve"></xsl:template>
            Dim tmplElement As XmlElement = DirectCast(doc.CreateNode(XmlNodeType.Element, "xsl", "template", nsXSL), XmlElement)
            ' Only an element named ROOT is handled by this template; xml:space preserve keeps
            ' whitespace-only text between tags, which XSLT would otherwise strip.
            tmplElement.SetAttribute("match", "ROOT")
            tmplElement.SetAttribute("xml:tonto", "preserve")
            Dim attNoSpace As XmlAttribute = doc.CreateAttribute("xml", "space", "http://www.w3.org/XML/1998/namespace")
            attNoSpace.Value = "preserve"
            tmplElement.Attributes.Append(attNoSpace)
            '=== generates <xsl:output method="text" omit-xml-declaration="yes"/>
            Dim Salida As XmlElement = DirectCast(doc.CreateNode(XmlNodeType.Element, "xsl", "output", nsXSL), XmlElement)
            Salida.SetAttribute("method", "text")
            Salida.SetAttribute("omit-xml-declaration", "yes")
            '=== Arma el Document del XSL y mete el código en InnerText
            doc.AppendChild(NodoInicial)
            NodoInicial.AppendChild(Salida)
            NodoInicial.AppendChild(tmplElement)
            ' The body is substituted into the serialized text through a placeholder, so its XSLT
            ' fragments are inserted verbatim rather than parsed or escaped by the DOM.
            tmplElement.InnerXml = "@@@@"

            Dim sw As New StringWriter
            doc.Save(sw)
            Return sw.ToString.Replace("@@@@", innerText)

        End Function


        ''' <summary>
        ''' Holds one tag kind's regex and, after CodigoBNGML is assigned, the shortest match at the
        ''' earliest position in that text; PrimerMatch is Nothing when the kind does not occur.
        ''' </summary>
        Private Class claseBNGRegEx
            Dim Tipo As String
            Public PrimerMatch As Match
            Dim ExpresionRegular As Regex

            Public Sub New(t As String)
                Me.Tipo = t
                ' Tipo must already be set, since Pattern chooses the expression from it.
                Me.ExpresionRegular = New Regex(Pattern)
            End Sub

            Function Pattern() As String
                Dim p As String = ""

                Select Case Tipo
                    Case TiposBNGMLTags.valueof.ToString
                        ' The greedy match is narrowed by the setter, so "[[a]] y [[b]]" yields
                        ' "[[a]]" rather than the whole line.
                        p = "\[\[.*\]\]"
                    Case TiposBNGMLTags.last.ToString
                        ' At least one character must follow the opening pair, then anything up to
                        ' the first closing delimiter; the brace and question-mark patterns work
                        ' the same way.
                        p = "\(\(.[^)]*\)\)"
                    Case TiposBNGMLTags.foreach.ToString
                        p = "\{\{.[^}]*\}\}"
                    Case TiposBNGMLTags.[if].ToString
                        p = "\¿\¿.[^?]*\?\?"
                    Case TiposBNGMLTags.fi.ToString
                        p = "\|\?"
                    Case TiposBNGMLTags.endfor.ToString
                        p = "\|\}"
                End Select
                Return p
            End Function

            Function XMLTag() As String
                Dim pT As String = ""
                Dim p As Match = PrimerMatch
                ' value-of is self-closing; for-each and if only open their element, which |} and
                ' |? close later.
                Select Case Tipo
                    Case TiposBNGMLTags.valueof.ToString
                        pT = TagXSL("value-of", "select", p, True)
                    Case TiposBNGMLTags.last.ToString
                        ' The text inside (( )) is output for every item except the last, so "((,
                        ' ))" inside a for-each puts a separator between items.
                        pT = TagXSL("if", "test", "position()!=last()", p)
                    Case TiposBNGMLTags.foreach.ToString
                        pT = TagXSL("for-each", "select", p, False)
                    Case TiposBNGMLTags.[if].ToString
                        pT = TagXSL("if", "test", p, False)
                    Case TiposBNGMLTags.fi.ToString
                        pT = TagXSL("if")
                    Case TiposBNGMLTags.endfor.ToString
                        pT = TagXSL("for-each")
                End Select
                Return pT
            End Function

            WriteOnly Property CodigoBNGML As String
                Set(value As String)
                    Dim coincidencia = Me.ExpresionRegular.Match(value)
                    If Not coincidencia.Success Then
                        Me.PrimerMatch = Nothing
                        Exit Property
                    End If
                    Me.PrimerMatch = coincidencia
                    ' Searches again in a window that starts at the match and is one character
                    ' shorter. A hit at the same index is therefore shorter, and the loop keeps
                    ' narrowing. For "[[a]] y [[b]]" (13 characters), the window of 12 gives
                    ' "[[a]]", and the window of 4 gives nothing.
                    coincidencia = Me.ExpresionRegular.Match(value, Me.PrimerMatch.Index, Me.PrimerMatch.Length - 1)
                    While coincidencia.Success AndAlso coincidencia.Index = Me.PrimerMatch.Index
                        If coincidencia.Length < Me.PrimerMatch.Length Then
                            Me.PrimerMatch = coincidencia
                        End If
                        coincidencia = Me.ExpresionRegular.Match(value, Me.PrimerMatch.Index, Me.PrimerMatch.Length - 1)
                    End While
                End Set
            End Property

            Private Function TagXSL(NombreTag As String, NombreAtributo As String, ContenidoAtributo As Match, Cerrado As Boolean) As String
                Dim r As String
                Dim s As String = ContenidoAtributo.Value
                ' Removes the two-character delimiter at each end ("{{item}}" gives "item") and
                ' escapes the rest for a quoted attribute.
                s = s.Substring(2, s.Length - 4)
                r = "<xsl:" & NombreTag & " " & NombreAtributo & "=""" & System.Security.SecurityElement.Escape(s) & """"
                If Cerrado Then
                    r &= " />"
                Else
                    r &= ">"
                End If
                Return r
            End Function


            Private Function TagXSL(NombreTag As String, NombreAtributo As String, ContenidoAtributo As String, ContenidoTag As Match) As String
                Dim r As String
                Dim s As String = ContenidoTag.Value
                s = s.Substring(2, s.Length - 4)
                ' The attribute is written as given, and the inner text becomes the element's
                ' content unescaped.
                r = "<xsl:" & NombreTag & " " & NombreAtributo & "=""" & ContenidoAtributo & """>"
                r &= s & "</xsl:" & NombreTag & ">"
                Return r
            End Function

            Private Function TagXSL(NombreTag As String) As String
                Return "</xsl:" & NombreTag & ">"
            End Function

        End Class

    End Class

End Namespace
