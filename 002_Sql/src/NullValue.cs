/// <summary>
/// Evaluates to null and renders as the keyword NULL.
/// </summary>
internal sealed class NullValue : j
{
    public NullValue()
    {
    }

    public override object Value()
    {
        return null;
    }

    internal override string vu(QueryContext context)
    {
        return "NULL";
    }
}
