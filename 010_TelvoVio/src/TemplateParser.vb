''' <summary>
''' Maps grammar reductions to objects. Subclasses supply one factory per rule.
''' </summary>
Friend MustInherit Class TemplateParser
    Inherits Sql.GoldParser.Parser

    ''' <summary>
    ''' Creates a new instance of type Inicio. Called when the following rule is parsed:
    ''' Inicio ::= At
    ''' </summary>
    Protected MustOverride Function CreateRule_Inicio_At(ByVal Tokens As IEnumerable(Of Sql.GoldParser.Token)) As Object

    ''' <summary>
    ''' Creates a new instance of type Semicolon. Called when the following rule is parsed:
    ''' Semicolon ::= Semi
    ''' </summary>
    Protected MustOverride Function CreateRule_Semicolon_Semi(ByVal Tokens As IEnumerable(Of Sql.GoldParser.Token)) As Object

    ''' <summary>
    ''' Creates a new instance of type Semicolon. Called when the following rule is parsed:
    ''' Semicolon ::= Semicolon Semi
    ''' </summary>
    Protected MustOverride Function CreateRule_Semicolon(ByVal Tokens As IEnumerable(Of Sql.GoldParser.Token)) As Object

    ''' <summary>
    ''' Creates a new instance of type Instruction. Called when the following rule is parsed:
    ''' Instruction ::= Include
    ''' </summary>
    Protected MustOverride Function CreateRule_Instruction(ByVal Tokens As IEnumerable(Of Sql.GoldParser.Token)) As Object

    ''' <summary>
    ''' Creates a new instance of type Instruction2. Called when the following rule is parsed:
    ''' Instruction ::= Renderbody
    ''' </summary>
    Protected MustOverride Function CreateRule_Instruction2(ByVal Tokens As IEnumerable(Of Sql.GoldParser.Token)) As Object

    ''' <summary>
    ''' Creates a new instance of type Renderbody. Called when the following rule is parsed:
    ''' Renderbody ::= Renderbody Lparen Rparen
    ''' </summary>
    Protected MustOverride Function CreateRule_Renderbody_Renderbody_Lparen_Rparen(ByVal Tokens As IEnumerable(Of Sql.GoldParser.Token)) As Object

    ''' <summary>
    ''' Creates a new instance of type Include. Called when the following rule is parsed:
    ''' Include ::= Include2 Lparen Stringvalue Rparen
    ''' </summary>
    Protected MustOverride Function CreateRule_Include_Include_Lparen_Rparen(ByVal Tokens As IEnumerable(Of Sql.GoldParser.Token)) As Object

    ''' <summary>
    ''' Creates a new instance of type Stringvalue. Called when the following rule is parsed:
    ''' Stringvalue ::= Stringliteral
    ''' </summary>
    Protected MustOverride Function CreateRule_Stringvalue_Stringliteral(ByVal Tokens As IEnumerable(Of Sql.GoldParser.Token)) As Object

    ''' <summary>
    ''' These values must equal the rule indexes in the loaded grammar table, in the same order. A
    ''' renumbered grammar sends reductions to the wrong factory.
    ''' </summary>
    Private Enum RuleConstants As Integer
        Rule_Inicio_At = 0                                            '<Inicio> ::= At
        Rule_Semicolon_Semi = 1                                       '<Semicolon> ::= Semi
        Rule_Semicolon = 2                                            '<Semicolon> ::= <Semicolon> Semi
        Rule_Instruction = 3                                          '<Instruction> ::= <Include>
        Rule_Instruction2 = 4                                         '<Instruction> ::= <Renderbody>
        Rule_Renderbody_Renderbody_Lparen_Rparen = 5                  '<Renderbody> ::= Renderbody Lparen Rparen
        Rule_Include_Include_Lparen_Rparen = 6                        '<Include> ::= <Include2> Lparen <Stringvalue> Rparen
        Rule_Stringvalue_Stringliteral = 7                            '<Stringvalue> ::= Stringliteral
    End Enum

    ''' <summary>
    ''' These are symbol indexes as numbered by the grammar. They must be kept in step with the
    ''' grammar table, like RuleConstants.
    ''' </summary>
    Private Enum SymbolConstants As Integer
        Symbol_Eof = 0                                               '(EOF)
        Symbol_Error = 1                                             '(Error)
        Symbol_Comment = 2                                           'Comment
        Symbol_Newline = 3                                           'NewLine
        Symbol_Whitespace = 4                                        'Whitespace
        Symbol_Minusminus = 5                                        '--
        Symbol_Timesdiv = 6                                          '*/
        Symbol_Divtimes = 7                                          '/*
        Symbol_Lparen = 8                                            '(
        Symbol_Rparen = 9                                            ')
        Symbol_Semi = 10                                             ';
        Symbol_At = 11                                               '@
        Symbol_Include = 12                                          'Include
        Symbol_Renderbody = 13                                       'RenderBody
        Symbol_Stringliteral = 14                                    'StringLiteral
        Symbol_Include2 = 15                                         'Include2
        Symbol_Inicio = 16                                           '<Inicio>
        Symbol_Instruction = 17                                      '<Instruction>
        Symbol_Renderbody2 = 18                                      '<Renderbody>
        Symbol_Semicolon = 19                                        '<Semicolon>
        Symbol_Stringvalue = 20                                      '<Stringvalue>
    End Enum

    ''' <summary>
    ''' The input text and the grammar go straight to the GOLD parser base.
    ''' </summary>
    Public Sub New(input As String, grammar As Sql.GoldParser.Grammar)
        MyBase.New(input, grammar)
    End Sub

    ''' <summary>
    ''' Dispatches on the reduced rule's index. An index with no matching case returns Nothing, not
    ''' an error.
    ''' </summary>
    Protected Function CreateNewObject(ByVal TheReduction As Sql.GoldParser.Reduction) As Object
        Dim Result As Object = Nothing

        With TheReduction
            ' The cast only relabels the integer. Nothing checks that the index is a defined
            ' RuleConstants value.
            Select Case CType(.Rule.Index, RuleConstants)
                Case RuleConstants.Rule_Inicio_At      '<Inicio> ::= At
                    Result = CreateRule_Inicio_At(.Tokens)

                Case RuleConstants.Rule_Semicolon_Semi '<Semicolon> ::= Semi
                    Result = CreateRule_Semicolon_Semi(.Tokens)

                Case RuleConstants.Rule_Semicolon      '<Semicolon> ::= <Semicolon> Semi
                    Result = CreateRule_Semicolon(.Tokens)

                Case RuleConstants.Rule_Instruction    '<Instruction> ::= <Include>
                    Result = CreateRule_Instruction(.Tokens)

                Case RuleConstants.Rule_Instruction2   '<Instruction> ::= <Renderbody>
                    Result = CreateRule_Instruction2(.Tokens)

                Case RuleConstants.Rule_Renderbody_Renderbody_Lparen_Rparen
                    'Renderbody ::= Renderbody Lparen Rparen
                    Result = CreateRule_Renderbody_Renderbody_Lparen_Rparen(.Tokens)

                Case RuleConstants.Rule_Include_Include_Lparen_Rparen
                    '<Include> ::= <Include2> Lparen <Stringvalue> Rparen
                    Result = CreateRule_Include_Include_Lparen_Rparen(.Tokens)

                Case RuleConstants.Rule_Stringvalue_Stringliteral '<Stringvalue> ::= Stringliteral
                    Result = CreateRule_Stringvalue_Stringliteral(.Tokens)
            End Select
        End With

        Return Result
    End Function

End Class
