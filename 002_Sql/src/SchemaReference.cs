/*
 * Holds one referenced item of a script, which can be an identifier, a subquery, raw text, a table
 * descriptor, or a target with an operand. It renders whichever part is set through Messages
 * formats. ToSql checks the parts in a fixed priority. The query context's subquery flag, together
 * with the negated and qualified flags, chooses the format and an optional suffix.
 */
using Sydadex.Sql;
internal sealed class SchemaReference : Sydadex.Sql.ScriptNode
{
    private bool qualified;

    private ColumnProjection query;

    private AltNode text;

    private bool negated;

    private ObjectNode identifier;

    private TableDescriptorNode expression;

    private ValueExpression target;

    private ColumnProjection operand;

    /// <summary>
    /// Both flags start false, so a new instance renders identifiers and queries with their plain
    /// formats.
    /// </summary>
    public SchemaReference()
    {
        Qualified2(false);
        Negated2(false);
    }

    public bool Qualified2()
    {
        return qualified;
    }

    public void Qualified2(bool value)
    {
        qualified = value;
    }

    public ColumnProjection Query2()
    {
        return query;
    }

    public void Query2(ColumnProjection value)
    {
        query = value;
    }

    public AltNode Text2()
    {
        return text;
    }

    public void Text2(AltNode value)
    {
        text = value;
    }

    public bool Negated2()
    {
        return negated;
    }

    public void Negated2(bool value)
    {
        negated = value;
    }

    public ObjectNode Identifier2()
    {
        return identifier;
    }

    public void Identifier2(ObjectNode value)
    {
        identifier = value;
    }

    public TableDescriptorNode Expression2()
    {
        return expression;
    }

    public void Expression2(TableDescriptorNode value)
    {
        expression = value;
    }

    public ValueExpression Target2()
    {
        return target;
    }

    public void Target2(ValueExpression value)
    {
        target = value;
    }

    public ColumnProjection Operand2()
    {
        return operand;
    }

    public void Operand2(ColumnProjection value)
    {
        operand = value;
    }

    /// <summary>
    /// Picks display text in this priority: identifier name, then query SQL, then raw text. It
    /// returns an empty string when none is set and never consults the target or the descriptor.
    /// </summary>
    public string ReferenceText()
    {
        if (this.Identifier2() != null)
        {
            return this.Identifier2().Name();
        }

        if (this.Query2() != null)
        {
            return this.Query2().SQL();
        }

        if (this.Text2() != null)
        {
            return this.Text2().Text;
        }

        return string.Empty;
    }

    internal override string ToSql(QueryContext c)
    {
        // A set target wins over every other part. The operand must then be set too, because its
        // ToSql is called.
        if (this.Target2() != null)
        {
            return string.Format(Messages.Get(-594347191), this.Target2().RenderSql(c), this.Operand2().ToSql(c));
        }

        // Inside a subquery the negated flag is ignored and the plain identifier format is used,
        // so the negated branch below is reached only outside subqueries.
        if (this.Identifier2() != null & (!this.Negated2() | c.IsSubquery()))
        {
            return string.Format(Messages.Get(-594347149), this.Identifier2().ToSql(c));
        }

        if (this.Identifier2() != null & this.Negated2())
        {
            return string.Format(Messages.Get(-594347155), this.Identifier2().ToSql(c));
        }

        if (this.Query2() != null)
        {
            // The extra suffix is added only outside a subquery and only when qualified is set.
            return string.Format(Messages.Get(-594347895), this.Query2().ToSql(c),
                                 !c.IsSubquery() & this.Qualified2() ? Messages.Get(-594347850) : string.Empty);
        }

        if (this.Text2() != null)
        {
            return string.Format(Messages.Get(-594347865), this.Text2().ToSql(c),
                                 !c.IsSubquery() & this.Qualified2() ? Messages.Get(-594347850) : string.Empty);
        }

        // Fallback when no other part is set, so the descriptor must then be non-null.
        return string.Format(Messages.Get(-594347840), this.Expression2().ToSql(c));
    }

    internal override global::System.Collections.Generic.IEnumerable<Sydadex.Sql.ScriptNode> GetChildNodes()
    {
        return this.TrimNodesList(new object[]
                                   {
                                       this.Operand2(), this.Identifier2(), this.Expression2(),
                                       this.Target2(), this.Text2(), this.Query2()
                                   });
    }
}
