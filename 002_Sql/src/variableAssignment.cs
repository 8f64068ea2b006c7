/*
 * Assigns a column expression to a variable owner, rendered through a message format. Through
 * IVariableAssignment it exposes a name (the variable's SQL) and a value read from the referenced
 * target. SetSentence renders in a new Normal-mode context because a default context starts in
 * Filtrado mode.
 */
#pragma warning disable 219
using Sydadex.Sql;

sealed class VariableAssignment : ScriptNode, global::Sydadex.Sql.IVariableAssignment
{

    private readonly Owner variable;
    private readonly ColumnExpression assignedValue;

    public VariableAssignment(Owner variableNode, ColumnExpression valueNode)
    {
        variable = variableNode;
        assignedValue = valueNode;
    }

    internal override string ToSql(QueryContext context)
    {
        return string.Format(Messages.GetString(-594366544), variable.Render(context), assignedValue.Render(context));
    }

    internal override global::System.Collections.Generic.IEnumerable<ScriptNode> GetChildNodes()
    {
        return this.TrimNodesList(variable, assignedValue);
    }

    string IVariableAssignment.Name
    {
        get
        {
            return variable.SQL();
        }
    }

    /// <summary>
    /// Yields the target's value only when the expression is a reference whose target is not null;
    /// otherwise it yields null.
    /// </summary>
    object IVariableAssignment.Value
    {
        get
        {
            if (assignedValue.IsReference())
            {
                ColumnReference2 reference = assignedValue.GetReference();
                if (reference.Target != null)
                {
                    return reference.Target.Value();
                }
            }
            return null;
        }
    }

    public string SetSentence
    {
        get
        {
            QueryContext context;
            QueryContext normalContext = new QueryContext();
            normalContext.Mode(SqlOptions.Normal);
            context = normalContext;
            // Leading '@' characters are trimmed from the rendered assignment before it is placed
            // in the format; for example, @x = 1 becomes x = 1.
            return string.Format(Messages.GetString(-594346818), Render(context).TrimStart(new[] { '@' }));
        }
    }
}
