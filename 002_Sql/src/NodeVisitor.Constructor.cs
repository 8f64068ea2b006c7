internal abstract partial class NodeVisitor : ValueSourceBase
{
    /// <summary>
    /// Hands the lexer input and table reader unchanged to the base constructor.
    /// </summary>
    public NodeVisitor(LexerInput input, BinaryTableReader reader) : base(input, reader)
    {
    }
}
