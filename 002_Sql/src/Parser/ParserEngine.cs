// Parser engine: lexer input, tokens and the LALR driver under NodeVisitor/NodeBuilder.
// It runs on the tables of the grammar SQLC4.cgt, which the tree does not ship.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using Sydadex.Sql;

/// <summary>What one step of the parser did.</summary>
internal enum ParseState
{
    None = 0,
    /// <summary>The parse stopped before any statement (NodeBuilder.ParseScript returns None then).</summary>
    Empty = None,
    TokenRead,
    Reduction,
    Shift,
    Accept,
    LexicalError,
    SyntaxError,
    InternalError,
    GrammarMismatch
}

/// <summary>Names of the special symbols of the grammar tables.</summary>
internal static class TokenName
{
    public const string EOF = "EOF";
    public const string ERROR = "Error";
    public const string WHITESPACE = "Whitespace";
    public const string COMMENT_START = "Comment Start";
    public const string COMMENT_LINE = "Comment Line";
}

/// <summary>
/// A token on the parser's stacks: a terminal with the text read, or a non-terminal with the
/// value its rule built. A terminal's value is its text.
/// </summary>
internal sealed class ParseItem
{
    private object value;
    private bool hasValue;

    public ParseItem(StateNode symbol, string text, Location location)
    {
        Symbol = symbol;
        Text = text;
        Location = location;
    }

    public StateNode Symbol { get; }
    public string Text { get; }
    public Location Location { get; }
    /// <summary>The LALR state the parser was in once this token was pushed.</summary>
    internal int State { get; set; }

    /// <summary>The text read for the token.</summary>
    public object Token { get { return Text; } }

    /// <summary>The symbol reported in a syntax error.</summary>
    public StateNode MessageSymbol { get { return Symbol; } }

    public object Value
    {
        get { return hasValue ? value : Text; }
        set { this.value = value; hasValue = true; }
    }

    public object GetValue() { return Value; }
    public object GetNode() { return Value; }
    /// <summary>The text read for the token.</summary>
    public object Raw { get { return Text; } }

    public override string ToString() { return Text; }
}

/// <summary>Takes the value a rule built and stores it on the rule's head token.</summary>
internal sealed class ReductionSlot
{
    private readonly ParseItem head;
    public ReductionSlot(ParseItem head) { this.head = head; }
    public void Push(object value) { head.Value = value; }
}

/// <summary>One reduction: the rule (op), its tokens (operand) and the head token that gets the value.</summary>
internal sealed class ValueDescriptor
{
    public ValueDescriptor(GrammarRule rule, ParseItem[] tokens, ParseItem head)
    {
        op = rule;
        operand = tokens;
        Token = head;
        Stack = new ReductionSlot(head);
    }

    public readonly GrammarRule op;
    public readonly ParseItem[] operand;
    public ParseItem Token { get; }
    public ReductionSlot Stack { get; }
    /// <summary>Where the rule's text starts.</summary>
    public Location TokenInfo { get { return operand.Length > 0 ? operand[0].Location : Token.Location; } }
}

/// <summary>
/// The text the lexer reads: one string, or the files of a script one after another, with the
/// file and line of each position.
/// </summary>
internal sealed class LexerInput
{
    private readonly StringBuilder text = new StringBuilder();
    private readonly List<KeyValuePair<int, FileInfo>> files = new List<KeyValuePair<int, FileInfo>>();
    private int position;
    private int line = 1;
    private string lastText = string.Empty;

    public LexerInput(string source)
    {
        text.Append(source ?? string.Empty);
    }

    public LexerInput(IEnumerable<FileInfo> sources)
    {
        foreach (FileInfo file in sources)
        {
            files.Add(new KeyValuePair<int, FileInfo>(text.Length, file));
            text.Append(File.ReadAllText(file.FullName));
            text.AppendLine();
        }
    }

    public int LineNumber { get { return line; } }

    /// <summary>The character offset characters ahead, or '\0' past the end.</summary>
    public char CharAt(int offset)
    {
        int i = position + offset;
        return i < text.Length ? text[i] : '\0';
    }

    public char PeekChar() { return CharAt(0); }

    public string Read(int count)
    {
        count = Math.Min(count, text.Length - position);
        lastText = text.ToString(position, count);
        for (int i = 0; i < count; i++)
        {
            if (IsFileStart(position)) line = 1;
            if (text[position] == '\n') line++;
            position++;
        }
        return lastText;
    }

    /// <summary>Reads the one character that no token starts with.</summary>
    public string ReadInvalid() { return Read(1); }

    /// <summary>Reads up to the end of the current line.</summary>
    public string ReadLine()
    {
        int count = 0;
        while (CharAt(count) != '\0' && CharAt(count) != '\n') count++;
        return Read(count);
    }

    public string GetText() { return lastText; }

    private bool IsFileStart(int offset)
    {
        return offset > 0 && files.Any(f => f.Key == offset);
    }

    public Location GetLocation()
    {
        FileInfo file = null;
        foreach (KeyValuePair<int, FileInfo> f in files)
        {
            if (f.Key <= position) file = f.Value;
        }
        return new Location(file, line);
    }
}

/// <summary>
/// The LALR driver: reads tokens with the Tokenizer and shifts/reduces them with the grammar's
/// tables. Each call of ProcesarToken makes one step and tells what it did.
/// </summary>
internal abstract class ValueSourceBase
{
    private readonly BinaryTableReader tables;
    private readonly Tokenizer tokenizer;
    private readonly TokenStack input = new TokenStack();
    private readonly Stack<ParseItem> stack = new Stack<ParseItem>();
    private bool trimReductions;
    private int commentLevel;

    protected ValueSourceBase(LexerInput input, BinaryTableReader reader)
    {
        Reader = input;
        tables = reader;
        tokenizer = new Tokenizer(input, reader);
    }

    /// <summary>The text being read.</summary>
    public LexerInput Reader { get; }
    /// <summary>The messages of the last parse.</summary>
    public StringBuilder Sb { get; protected set; }
    /// <summary>The token read last.</summary>
    public ParseItem StateRow { get; private set; }
    /// <summary>The token reported in a syntax error.</summary>
    public ParseItem Error { get; protected set; }
    /// <summary>The reduction made last.</summary>
    public ValueDescriptor Current { get; private set; }

    /// <summary>The head token of the last reduction: after Accept, the whole script.</summary>
    public ParseItem LastReducedToken() { return Current == null ? null : Current.Token; }

    /// <summary>Starts a parse from the beginning of the tables; trim skips rules of one non-terminal.</summary>
    protected void GetNextToken(bool trim)
    {
        trimReductions = trim;
        input.Clear();
        stack.Clear();
        commentLevel = 0;
        Current = null;
        Error = null;
        var start = new ParseItem(tables.GetStartSymbol(), string.Empty, Reader.GetLocation());
        start.State = tables.GetInitialLalrState();
        stack.Push(start);
    }

    protected ParseState ProcesarToken()
    {
        while (true)
        {
            if (input.Count == 0)
            {
                StateRow = tokenizer.NextToken();
                input.PushToken(StateRow);
                if (commentLevel == 0 && StateRow.Symbol.Kind != SymbolKind.CommentLine && StateRow.Symbol.Kind != SymbolKind.CommentStart)
                    return ParseState.TokenRead;
            }
            else if (commentLevel > 0)
            {
                ParseItem token = input.PopToken();
                switch (token.Symbol.Kind)
                {
                    case SymbolKind.CommentStart: commentLevel++; break;
                    case SymbolKind.CommentEnd: commentLevel--; break;
                    case SymbolKind.End: return ParseState.SyntaxError; // the script ends inside a comment
                }
            }
            else
            {
                ParseItem token = input.PeekToken();
                switch (token.Symbol.Kind)
                {
                    case SymbolKind.Whitespace:
                        input.PopToken();
                        break;
                    case SymbolKind.CommentStart:
                        commentLevel = 1;
                        input.PopToken();
                        break;
                    case SymbolKind.CommentLine:
                        input.PopToken();
                        Reader.ReadLine();
                        break;
                    case SymbolKind.Error:
                        return ParseState.LexicalError;
                    default:
                        ParseState result = ParseToken(token);
                        if (result == ParseState.Shift)
                        {
                            input.PopToken();
                            break;
                        }
                        return result;
                }
            }
        }
    }

    private ParseState ParseToken(ParseItem token)
    {
        LalrAction action;
        if (!tables.TryGetAction(stack.Peek().State, token.Symbol, out action))
            return ParseState.SyntaxError;
        switch (action.Kind)
        {
            case LalrActionKind.Accept:
                return ParseState.Accept;
            case LalrActionKind.Shift:
                token.State = action.Target;
                stack.Push(token);
                return ParseState.Shift;
            case LalrActionKind.Reduce:
            {
                GrammarRule rule = tables.GetRule(action.Target);
                ParseItem head;
                bool trimmed = trimReductions && rule.Symbols.Length == 1 && rule.Symbols[0].Kind == SymbolKind.NonTerminal;
                ParseItem[] tokens = new ParseItem[rule.Symbols.Length];
                for (int i = tokens.Length - 1; i >= 0; i--) tokens[i] = stack.Pop();
                if (trimmed)
                {
                    head = tokens[0];
                }
                else
                {
                    head = new ParseItem(rule.Head, string.Empty, tokens.Length > 0 ? tokens[0].Location : Reader.GetLocation());
                    Current = new ValueDescriptor(rule, tokens, head);
                }
                LalrAction jump;
                if (!tables.TryGetAction(stack.Peek().State, rule.Head, out jump))
                    return ParseState.InternalError;
                head.State = jump.Target;
                stack.Push(head);
                return trimmed ? ParseToken(token) : ParseState.Reduction;
            }
            default:
                return ParseState.InternalError;
        }
    }
}
