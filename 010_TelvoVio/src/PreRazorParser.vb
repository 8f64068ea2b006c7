' Parses template code with a compiled grammar table loaded from an embedded resource and turns an
' accepted parse into a tree of rule objects. The shared DoParse creates one parser for a code
' string and runs the private loop, which calls Parse until a terminal message arrives. It returns
' the root rule only when the input is accepted. On each reduction, the object built for that
' reduction is stored in its Tag, where parent reductions and the final Accept can reach it. The
' CreateRule_ overrides supply those objects, and errors are collected as text in ErrorMessage.
Imports Sydadex.Sql.GoldParser
Imports System.Reflection
Imports System.Text

Friend Class PreRazorParser
    Inherits TemplateParser

    ''' <summary>
    ''' The name is the class namespace plus ".PreRazor.egt". It must match the manifest name of the
    ''' embedded grammar, because the stream for Grammar is opened with it.
    ''' </summary>
    Friend Shared GrammarFile As String = String.Format("{0}.PreRazor.egt", GetType(PreRazorParser).Namespace)

    ''' <summary>
    ''' Shared fields initialize in declaration order, so GrammarFile is already set here. The
    ''' grammar is loaded once and shared by every parser instance.
    ''' </summary>
    Private Shared Grammar As New Grammar(Assembly.GetExecutingAssembly.GetManifestResourceStream(GrammarFile))


    ''' <summary>
    ''' The root comes back only on Accept. Every other message, including Empty for input with no
    ''' tokens, yields Nothing. DirectCast throws if the root object is not a Rule.
    ''' </summary>
    Public Shared Function DoParse(code As String) As Rule

        Dim parser = New PreRazorParser(code)
        If parser.DoParse = ParseMessage.Accept Then
            DoParse = DirectCast(parser.ResultingTree, Rule)
        Else
            DoParse = Nothing
        End If
    End Function

    ''' <summary>
    ''' Recreated at the start of each parse, so it holds only the messages of the latest run.
    ''' </summary>
    Friend ErrorMessage As StringBuilder

    Private _ResultingTree As Object
    Public Property ResultingTree() As Object
        Get
            Return _ResultingTree
        End Get
        Set(value As Object)
            _ResultingTree = value
        End Set
    End Property


    Private Function DoParse() As ParseMessage
        Dim result As ParseMessage
        Dim done As Boolean = False ' Controls when we leave the loop
        Me.ResultingTree = Nothing
        Me.ErrorMessage = New StringBuilder()
        ' Parse returns after every token read or reduction. Only the accept and error messages
        ' end the loop, while the EOF-without-tokens case returns directly.
        Do Until done
            result = Me.Parse()
            Select Case result
                Case ParseMessage.LexicalError
                    'Cannot recognize token
                    ErrorMessage.Append("LEXICAL ERROR! Cannot recognize token")
                    done = True

                Case ParseMessage.SyntaxError
                    'Syntax error, the token is not expected         
                    If Me.LastToken Is Nothing Then
                        ErrorMessage.Append("SyntaxError")
                    Else
                        ' Reports the current line number together with the last non-EOF token
                        ' read, which is kept in the TokenRead case.
                        ErrorMessage.Append("Line ").Append(Me.Location.LineNumber).Append(": Incorrect syntax near '").Append((Me.LastToken.Data).ToString()).Append("'" + vbCrLf)
                    End If
                    done = True

                Case ParseMessage.Reduction
                    'Create a rule node and push it on the stack.

                    Dim rule As Object = Me.CreateNewObject(Me.CurrentReduction)
                    ' Keeping the built object in Tag is how the objects of child rules reach the
                    ' rule that contains them.
                    Me.CurrentReduction.Tag = rule

                Case ParseMessage.Accept
                    'The program is accepted. End of procesing
                    done = True
                    ' On Accept, the current reduction is the start rule, so its Tag holds the
                    ' whole tree.
                    Me.ResultingTree = Me.CurrentReduction.Tag


                Case ParseMessage.TokenRead
                    ' An EOF before any other token means the code had no tokens. Empty is
                    ' returned at once, leaving ResultingTree as Nothing.
                    If Me.CurrentToken.Name = "EOF" Then
                        If Me.LastToken Is Nothing Then
                            Return ParseMessage.Empty
                        End If
                    Else
                        Me.LastToken = Me.CurrentToken
                    End If

                Case ParseMessage.InternalError
                    ' INTERNAL ERROR! Something is broken in the compiled table.
                    ErrorMessage.Append("INTERNAL ERROR!")
                    done = True

                Case ParseMessage.CommentError
                    ErrorMessage.Append("COMMENT ERROR! Unexpected end of file")
                    done = True
                Case ParseMessage.NotLoadedError
                    ErrorMessage.Append("NOT LOADED ERROR! Grammar tables are not loaded")
                    done = True
            End Select

        Loop
        Return result
    End Function

    ''' <summary>
    ''' Private, so parsing always goes through the shared DoParse.
    ''' </summary>
    Private Sub New(code As String)
        MyBase.New(code, Grammar)
    End Sub

    Protected Overrides Function CreateRule_Inicio_At(Tokens As IEnumerable(Of Token)) As Object
        ' Keeps the object of the second token (index 1) and drops the first.
        Return Tokens.Item(1)
    End Function

    Protected Overrides Function CreateRule_Instruction(Tokens As IEnumerable(Of Token)) As Object
        Return Tokens.FirstItem()
    End Function

    Protected Overrides Function CreateRule_Instruction2(Tokens As IEnumerable(Of Token)) As Object
        Return Tokens.FirstItem()
    End Function

    Protected Overrides Function CreateRule_Renderbody_Renderbody_Lparen_Rparen(Tokens As IEnumerable(Of Token)) As Object
        Return New RenderBodyRule()
    End Function

    Protected Overrides Function CreateRule_Include_Include_Lparen_Rparen(Tokens As IEnumerable(Of Token)) As Object
        ' Takes the third token, which sits between the parentheses. CStr requires it to be text,
        ' such as the unquoted string from the Stringvalue rule.
        Return New IncludeRule(CStr(Tokens.Item(2)))
    End Function

    Protected Overrides Function CreateRule_Stringvalue_Stringliteral(Tokens As IEnumerable(Of Token)) As Object
        Dim value As String = CStr(Tokens.Data())
        ' Strips the first and last characters, so a literal of "a.html" in quotes becomes a.html.
        ' A value shorter than two characters would make Substring throw.
        Return value.Substring(1, value.Length - 2)
    End Function

    Protected Overrides Function CreateRule_Semicolon_Semi(Tokens As IEnumerable(Of Token)) As Object
        ' Semicolons contribute no object to the tree.
        Return Nothing
    End Function

    Protected Overrides Function CreateRule_Semicolon(Tokens As IEnumerable(Of Token)) As Object
        Return Nothing
    End Function

End Class
