// Parser engine: the tables of a compiled grammar (".cgt", GOLD Parser Tables v1 file format, or
// ".egt", v5.0) and the symbols, rules and automaton states they hold. NodeBuilder reads the
// grammar from the embedded resource Sydadex.Sql.SQLC4.cgt, which the tree does not ship; the
// public GoldParser classes read the .egt tables of other parts.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Text;

/// <summary>Kinds of grammar symbols, as numbered in the table file.</summary>
internal enum SymbolKind
{
    NonTerminal = 0,
    Terminal = 1,
    Whitespace = 2,
    End = 3,
    CommentStart = 4,
    CommentEnd = 5,
    CommentLine = 6,
    Error = 7
}

/// <summary>A grammar symbol: terminal, non-terminal or one of the special symbols.</summary>
internal sealed class StateNode
{
    public readonly int Index;
    public readonly string Name;
    /// <summary>Set again when a v5.0 group makes its start symbol a line comment.</summary>
    public SymbolKind Kind;

    public StateNode(int index, string name, SymbolKind kind)
    {
        Index = index;
        Name = name;
        Kind = kind;
    }

    public override string ToString()
    {
        return Kind == SymbolKind.Terminal ? "'" + Name + "'" : "<" + Name + ">";
    }
}

internal sealed class StateCollection : IEnumerable<StateNode>
{
    private readonly StateNode[] items;

    public StateCollection(int count) { items = new StateNode[count]; }

    public StateNode this[int index]
    {
        get { return items[index]; }
        set { items[index] = value; }
    }

    public int Count { get { return items.Length; } }

    public IEnumerator<StateNode> GetEnumerator() { return ((IEnumerable<StateNode>)items).GetEnumerator(); }
    IEnumerator IEnumerable.GetEnumerator() { return items.GetEnumerator(); }
}

/// <summary>A production: the head symbol and the symbols it is made of. code is its number.</summary>
internal sealed class GrammarRule
{
    public readonly int code;
    public readonly StateNode Head;
    public readonly StateNode[] Symbols;

    public GrammarRule(int code, StateNode head, StateNode[] symbols)
    {
        this.code = code;
        Head = head;
        Symbols = symbols;
    }

    public override string ToString()
    {
        var sb = new StringBuilder(Head.ToString()).Append(" ::=");
        foreach (StateNode s in Symbols) sb.Append(' ').Append(s);
        return sb.ToString();
    }
}

/// <summary>The characters of an edge: listed one by one (v1.0) or as ranges of codes (v5.0).</summary>
internal sealed class CharSet
{
    private readonly string chars;
    private readonly int[] ranges;

    public CharSet(string chars) { this.chars = chars; }
    public CharSet(int[] ranges) { this.ranges = ranges; }

    public bool Contains(char c)
    {
        if (chars != null) return chars.IndexOf(c) >= 0;
        for (int i = 0; i + 1 < ranges.Length; i += 2)
        {
            if (c >= ranges[i] && c <= ranges[i + 1]) return true;
        }
        return false;
    }
}

/// <summary>A state of the lexer's automaton: its edges by character set and the symbol it accepts.</summary>
internal sealed class DfaState
{
    internal readonly List<KeyValuePair<CharSet, int>> Edges = new List<KeyValuePair<CharSet, int>>();

    /// <summary>The symbol accepted in this state, or null.</summary>
    public StateNode Token { get; internal set; }

    /// <summary>The state reached with the character, or -1 when no edge takes it.</summary>
    public int NextState(char c)
    {
        foreach (KeyValuePair<CharSet, int> edge in Edges)
        {
            if (edge.Key.Contains(c)) return edge.Value;
        }
        return -1;
    }
}

internal sealed class TransitionTable
{
    private readonly DfaState[] states;

    public TransitionTable(int count)
    {
        states = new DfaState[count];
        for (int i = 0; i < count; i++) states[i] = new DfaState();
    }

    public DfaState GetState(int index) { return states[index]; }
}

internal enum LalrActionKind
{
    Shift = 1,
    Reduce = 2,
    Goto = 3,
    Accept = 4
}

internal struct LalrAction
{
    public LalrActionKind Kind;
    public int Target;
}

/// <summary>Reads a compiled grammar table.</summary>
internal sealed class BinaryTableReader
{
    private StateCollection symbols;
    private CharSet[] charSets;
    private GrammarRule[] rules;
    private TransitionTable dfa;
    private Dictionary<int, LalrAction>[] lalr;
    private int initialDfaState;
    private int initialLalrState;
    private int startSymbol;

    public BinaryTableReader(BinaryReader reader)
    {
        string header = ReadString(reader);
        if (!header.StartsWith("GOLD Parser Tables", StringComparison.Ordinal))
            throw new InvalidDataException(header);
        while (reader.BaseStream.Position < reader.BaseStream.Length)
        {
            if (reader.ReadByte() != 'M') throw new InvalidDataException();
            int count = reader.ReadUInt16();
            var entries = new object[count];
            for (int i = 0; i < count; i++) entries[i] = ReadEntry(reader);
            ReadRecord(entries);
        }
    }

    private void ReadRecord(object[] e)
    {
        switch (Convert.ToChar(e[0]))
        {
            case 'P':
                startSymbol = Int(e[6]);
                break;
            case 'T':
            case 't':
                symbols = new StateCollection(Int(e[1]));
                charSets = new CharSet[Int(e[2])];
                rules = new GrammarRule[Int(e[3])];
                dfa = new TransitionTable(Int(e[4]));
                lalr = new Dictionary<int, LalrAction>[Int(e[5])];
                break;
            case 'I':
                initialDfaState = Int(e[1]);
                initialLalrState = Int(e[2]);
                break;
            case 'C':
                charSets[Int(e[1])] = new CharSet((string)e[2]);
                break;
            case 'c':
            {
                // v5.0: index, plane, range count, reserved, then the first and last code of each range.
                var ranges = new int[e.Length - 5];
                for (int i = 0; i < ranges.Length; i++) ranges[i] = Int(e[5 + i]);
                charSets[Int(e[1])] = new CharSet(ranges);
                break;
            }
            case 'g':
                // v5.0 lexical group: index, name, container, start, end, advance mode, ending
                // mode, ... A group left open at its end (a line comment) is read to the end of
                // the line; a closed one (a block comment) keeps its start and end symbols.
                if (Int(e[7]) == 0) symbols[Int(e[4])].Kind = SymbolKind.CommentLine;
                break;
            case 'S':
                symbols[Int(e[1])] = new StateNode(Int(e[1]), (string)e[2], (SymbolKind)Int(e[3]));
                break;
            case 'R':
            {
                var body = new StateNode[e.Length - 4];
                for (int i = 0; i < body.Length; i++) body[i] = symbols[Int(e[4 + i])];
                rules[Int(e[1])] = new GrammarRule(Int(e[1]), symbols[Int(e[2])], body);
                break;
            }
            case 'D':
            {
                DfaState state = dfa.GetState(Int(e[1]));
                if ((bool)e[2]) state.Token = symbols[Int(e[3])];
                for (int i = 5; i + 1 < e.Length; i += 3)
                    state.Edges.Add(new KeyValuePair<CharSet, int>(charSets[Int(e[i])], Int(e[i + 1])));
                break;
            }
            case 'L':
            {
                var actions = new Dictionary<int, LalrAction>();
                for (int i = 3; i + 2 < e.Length; i += 4)
                    actions[Int(e[i])] = new LalrAction { Kind = (LalrActionKind)Int(e[i + 1]), Target = Int(e[i + 2]) };
                lalr[Int(e[1])] = actions;
                break;
            }
        }
    }

    private static int Int(object value) { return Convert.ToInt32(value); }

    private static object ReadEntry(BinaryReader reader)
    {
        switch ((char)reader.ReadByte())
        {
            case 'E': return null;
            case 'b': return reader.ReadByte();
            case 'B': return reader.ReadByte() != 0;
            case 'I': return (int)reader.ReadUInt16();
            case 'S': return ReadString(reader);
            default: throw new InvalidDataException();
        }
    }

    private static string ReadString(BinaryReader reader)
    {
        var sb = new StringBuilder();
        for (char c = (char)reader.ReadUInt16(); c != '\0'; c = (char)reader.ReadUInt16()) sb.Append(c);
        return sb.ToString();
    }

    public TransitionTable GetTransitionTable() { return dfa; }
    public StateCollection GetStates() { return symbols; }
    public int GetInitialState() { return initialDfaState; }
    public int GetInitialLalrState() { return initialLalrState; }
    public StateNode GetStartSymbol() { return symbols[startSymbol]; }
    public GrammarRule GetRule(int index) { return rules[index]; }

    /// <summary>The action of an LALR state for a symbol; false when the state has none.</summary>
    public bool TryGetAction(int state, StateNode symbol, out LalrAction action)
    {
        return lalr[state].TryGetValue(symbol.Index, out action);
    }
}
