/// <summary>
/// Renders an expression with an optional alias by filling a Messages format with the alias text
/// and the body SQL. A null alias picks a different format and gives an empty alias string.
/// </summary>
internal sealed class AliasedExpression : Sydadex.Sql.ScriptNode
{
    private CompositeNode expression;

    private readonly AltNode alias;

    private string text;

    /// <summary>
    /// Only the alias and the SQL text are kept here, so expression stays null and ToSql uses
    /// sqlText as the body.
    /// </summary>
    public AliasedExpression(Sydadex.Sql.ScriptNode node, AltNode aliasNode, string sqlText)
    {
        alias = aliasNode;
        text = sqlText;
    }

    public AliasedExpression(CompositeNode node, AltNode aliasNode = null)
    {
        expression = node;
        alias = aliasNode;
    }

    internal string AliasText()
    {
        if (alias == null)
        {
            return string.Empty;
        }

        return alias.Text;
    }

    internal override string ToSql(QueryContext c)
    {
        string format = Messages.Get(-594347797);
        if (alias != null)
        {
            format = Messages.Get(-594347807);
        }

        var aliasText = AliasText();
        string body = expression == null ? text : expression.ToSql(c);
        return string.Format(format, aliasText, body);
    }

    internal override global::System.Collections.Generic.IEnumerable<Sydadex.Sql.ScriptNode> GetChildNodes()
    {
        return this.TrimNodesList(new object[] { expression });
    }
}
