// Core nodes of a query: an expression of a column, the WHERE scope of a query and a named
// SQL query made of sub-queries and a body.
using System;
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

/// <summary>An expression that gives the value of a column: it wraps the node that computes it.</summary>
internal partial class ColumnExpression : ExpressionNode2, IExpression
{
    internal readonly ScriptNode node;
    internal readonly string alias;

    protected ColumnExpression() { }

    public ColumnExpression(ScriptNode node)
    {
        this.node = node;
    }

    public ColumnExpression(ColumnExpression expression, string alias) : this(expression)
    {
        this.alias = alias;
    }

    public ColumnExpression(ColumnExpression expression, string alias, ExpressionAlias aliasNode) : this(expression, alias)
    {
        this.aliasNode = aliasNode;
    }

    private readonly ExpressionAlias aliasNode;

    internal override string ToSql(QueryContext c)
    {
        string sql = node == null ? string.Empty : node.ToSql(c);
        return string.IsNullOrEmpty(alias) ? sql : sql + " AS " + alias.EncorchetaSiToca();
    }

    internal override IEnumerable<ScriptNode> GetChildNodes() { return TrimNodesList(node, aliasNode); }

    /// <summary>The column expressions this one is made of.</summary>
    internal virtual IEnumerable<ColumnExpression> GetSubExpressions()
    {
        return GetChildNodes().OfType<ColumnExpression>();
    }

    string IExpression.SydadexSql() { return SQL(); }
    ICatalog IExpression.Catalog { get; set; }
    FilterType IExpression.FilterType { get; set; }
}

/// <summary>The WHERE part of a query: the filters its rows must meet.</summary>
internal partial class SubqueryScope : ScriptNode
{
    internal readonly CompositePredicate filters;

    public SubqueryScope(CompositePredicate filters)
    {
        this.filters = filters;
    }

    internal CompositePredicate Filters { get { return filters; } }

    internal override string ToSql(QueryContext c) { return filters.ToSql(c); }

    internal override IEnumerable<ScriptNode> GetChildNodes() { return TrimNodesList(filters); }
}

/// <summary>
/// A named SQL query: a body, and the sub-queries it reads, written before it as named
/// common table expressions.
/// </summary>
internal partial class SqlNode : ScriptNode, ISql
{
    private readonly List<SqlNode> parts = new List<SqlNode>();
    private readonly ISql body;
    private readonly ScriptNode text;

    public SqlNode(string nombre) { Nombre = nombre; }

    public SqlNode(ISql body) { this.body = body; }

    public SqlNode(ScriptNode text) { this.text = text; }

    public SqlNode(string nombre, ISql body) : this(body) { Nombre = nombre; }

    public SqlNode(string nombre, ScriptNode body) : this(body) { Nombre = nombre; }

    public SqlNode(IEnumerable<SqlNode> parts) : this(parts, (ISql)null) { }

    public SqlNode(IEnumerable<SqlNode> parts, ScriptNode text) : this(parts, (ISql)null)
    {
        this.text = text;
    }

    public SqlNode(IEnumerable<SqlNode> parts, ISql body)
    {
        this.parts.AddRange(parts.Where(p => p != null));
        this.body = body;
    }

    public string Nombre { get; set; }

    /// <summary>The sub-queries that the body reads.</summary>
    internal IEnumerable<SqlNode> Parts { get { return parts; } }

    private string BodySql()
    {
        if (body != null) return body.SQL();
        if (text != null) return text.SQL();
        return parts.Count == 0 ? string.Empty : "SELECT * FROM " + parts.Last().Nombre.EncorchetaSiToca();
    }

    public override string SQL()
    {
        if (parts.Count == 0) return BodySql();
        IEnumerable<string> named = parts.Select(p => string.Format("{0} AS (\r\n{1}\r\n)", p.Nombre.EncorchetaSiToca(), p.SQL().Tabulado()));
        return "WITH " + string.Join(",\r\n", named) + "\r\n" + BodySql();
    }

    internal override string ToSql(QueryContext c) { return SQL(); }
}

/// <summary>Messages of errors in statements.</summary>
internal static class Errors
{
    public const string INSERTING_IN_NON_UPDATEABLE_COLUMN = "Se inserta un valor en una columna que no se puede actualizar.";
}
