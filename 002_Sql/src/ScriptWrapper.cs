/// <summary>
/// Wraps a composite predicate as a script node, handing SQL rendering to it and reporting it as
/// the only child node.
/// </summary>
internal sealed class ScriptWrapper : Sydadex.Sql.ScriptNode
{
    private readonly CompositePredicate predicate;

    public ScriptWrapper(CompositePredicate condition)
    {
        predicate = condition;
    }

    internal override string ToSql(QueryContext c)
    {
        return predicate.ToSql(c);
    }

    internal override global::System.Collections.Generic.IEnumerable<Sydadex.Sql.ScriptNode> GetChildNodes()
    {
        return new Sydadex.Sql.ScriptNode[] { predicate };
    }
}
