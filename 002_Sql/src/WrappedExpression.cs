/*
 * A Bound that adapts an Offset, returning the offset's ToText as its own text.
 */
#pragma warning disable 219

sealed class WrappedExpression : Bound
{
    private Offset offset;
    public WrappedExpression(Offset value)
    {
        offset = value;
    }
    public override string Text()
    {
        return offset.ToText();
    }
}
