/*
 * Renders two Bound values as text: a leading message string, then the first bound's text, a
 * separator and the second bound's text.
 */
#pragma warning disable 219

sealed class ConcatenatedExpression : ExpressionBase
{
    private Bound first;
    private Bound second;
    public ConcatenatedExpression(Bound firstBound, Bound secondBound)
    {
        first = firstBound;
        second = secondBound;
    }
    public override string ToText()
    {
        return Messages.GetString(-594371213) + first.Text() + Messages.GetString(-594366992) + second.Text();
    }
}
