/// <summary>
/// Literal null: evaluates to null and renders as the SQL keyword NULL.
/// </summary>
internal sealed class NullValue : ValueNode
{
    public NullValue()
    {
    }

    public override object Value()
    {
        return null;
    }

    internal override string ToSql(QueryContext context)
    {
        return "NULL";
    }
}
