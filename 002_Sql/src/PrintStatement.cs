/*
 * A print instruction holding one expression. It renders by formatting the expression's SQL into a
 * fixed template, and that expression is its only child node.
 */
using Sydadex.Sql;

internal sealed class PrintStatement : SqlStm
{
    private ColumnExpression expression;

    public PrintStatement(ColumnExpression expression) : base(InstructionType.Print)
    {
        this.expression = expression;
    }

    internal override string ToSql(QueryContext c)
    {
        return string.Format(Messages.cqf(-594351030), this.expression.ToSql(c));
    }

    internal override System.Collections.Generic.IEnumerable<ScriptNode> GetChildNodes()
    {
        ScriptNode[] array = new ScriptNode[]
        {
            this.expression
        };
        return array;
    }
}
