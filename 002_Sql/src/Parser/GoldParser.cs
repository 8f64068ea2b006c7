// The public face of the parser engine (ParserEngine.cs, GrammarTables.cs) for the grammars of
// other parts: a grammar table read from a stream (".egt" v5.0 or ".cgt" v1.0), and a parser that
// a part's own class derives from and drives step by step with Parse().
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;

namespace Sydadex.Sql.GoldParser
{
    /// <summary>The tables of a compiled grammar, read once and shared by the parsers that use it.</summary>
    public sealed class Grammar
    {
        internal readonly BinaryTableReader Tables;

        public Grammar(Stream stream)
        {
            if (stream == null) throw new ArgumentNullException(nameof(stream));
            Tables = new BinaryTableReader(new BinaryReader(stream));
        }
    }

    /// <summary>What one call of Parser.Parse did.</summary>
    public enum ParseMessage
    {
        Empty,
        TokenRead,
        Reduction,
        Accept,
        NotLoadedError,
        LexicalError,
        SyntaxError,
        CommentError,
        InternalError
    }

    /// <summary>A production of the grammar; Index is its number in the table.</summary>
    public sealed class Rule
    {
        private readonly GrammarRule rule;

        internal Rule(GrammarRule rule) { this.rule = rule; }

        public int Index { get { return rule.code; } }
        public override string ToString() { return rule.ToString(); }
    }

    /// <summary>
    /// A symbol read or built: Data is the text read for a terminal, and the Reduction that built
    /// a non-terminal.
    /// </summary>
    public sealed class Token
    {
        private readonly ParseItem item;

        internal Token(ParseItem item) { this.item = item; }

        public string Name { get { return item.Symbol.Name; } }
        public object Data { get { return item.Value; } }
        public override string ToString() { return Convert.ToString(Data); }
    }

    /// <summary>A rule applied to its tokens; Tag keeps what the caller built from it.</summary>
    public sealed class Reduction
    {
        internal Reduction(ValueDescriptor descriptor)
        {
            Rule = new Rule(descriptor.op);
            Tokens = new ReadOnlyCollection<Token>(descriptor.operand.Select(t => new Token(t)).ToList());
        }

        public Rule Rule { get; }
        public ReadOnlyCollection<Token> Tokens { get; }
        public object Tag { get; set; }
    }

    /// <summary>Parses a text with a grammar, one step a call of Parse.</summary>
    public class Parser
    {
        private readonly Engine engine;
        private bool started;

        public Parser(string input, Grammar grammar)
        {
            if (grammar == null) throw new ArgumentNullException(nameof(grammar));
            engine = new Engine(new LexerInput(input), grammar.Tables);
        }

        /// <summary>The last reduction made; after Accept, the one of the whole text.</summary>
        public Reduction CurrentReduction { get; private set; }
        /// <summary>The token read last.</summary>
        public Token CurrentToken { get; private set; }
        /// <summary>Kept by the caller: the token that a syntax error quotes.</summary>
        public Token LastToken { get; set; }
        /// <summary>The line being read.</summary>
        public Location Location { get { return engine.Reader.GetLocation(); } }

        public ParseMessage Parse()
        {
            if (!started)
            {
                engine.Start();
                started = true;
            }
            switch (engine.Step())
            {
                case ParseState.TokenRead:
                    CurrentToken = new Token(engine.StateRow);
                    return ParseMessage.TokenRead;
                case ParseState.Reduction:
                    CurrentReduction = new Reduction(engine.Current);
                    // The rule's head token carries the reduction, so the rule that takes it in
                    // finds the caller's Tag through it.
                    engine.Current.Token.Value = CurrentReduction;
                    return ParseMessage.Reduction;
                case ParseState.Accept: return ParseMessage.Accept;
                case ParseState.LexicalError: return ParseMessage.LexicalError;
                case ParseState.SyntaxError: return ParseMessage.SyntaxError;
                case ParseState.GrammarMismatch: return ParseMessage.NotLoadedError;
                case ParseState.Empty: return ParseMessage.Empty;
                default: return ParseMessage.InternalError;
            }
        }

        private sealed class Engine : ValueSourceBase
        {
            public Engine(LexerInput input, BinaryTableReader tables) : base(input, tables) { }
            public void Start() { GetNextToken(false); }
            public ParseState Step() { return ProcesarToken(); }
        }
    }

    public static class ExtensionesDeToken
    {
        /// <summary>The value of the token at the index: the text read, or the Tag of the reduction that built it.</summary>
        public static object Item(this IEnumerable<Token> tokens, int index)
        {
            object data = tokens.ElementAt(index).Data;
            Reduction reduction = data as Reduction;
            return reduction == null ? data : reduction.Tag;
        }

        public static object FirstItem(this IEnumerable<Token> tokens)
        {
            return tokens.Item(0);
        }

        /// <summary>The Data of the first token.</summary>
        public static object Data(this IEnumerable<Token> tokens)
        {
            return tokens.First().Data;
        }
    }
}
