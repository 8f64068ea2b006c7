/*
 * A Bound whose text is always the same fixed message string.
 */
#pragma warning disable 219

sealed class WildcardExpression : Bound
{
    public WildcardExpression()
    {
    }
    public override string Text()
    {
        return Messages.GetString(-594373940);
    }
}
