// Node types that the grammar rules and the statement classes use and that the tree lacks.
// Each keeps the values it is built with; members give back what they were set to.
using System;
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

internal class AliasedSelect : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public AliasedSelect(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class AltNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public AltNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Bound : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Bound(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public virtual string Text() { throw new NotSupportedException(GetType().Name); }
}
internal class ColumnConstraint : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnConstraint(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnDefinitionList : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnDefinitionList(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnExpression : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnExpression(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnMapping : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnMapping(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnMetadata : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnMetadata(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnName : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnName(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnProjection : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnProjection(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnRef2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnRef2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnReference2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnReference2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnSelection : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnSelection(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnSet : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnSet(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnStatement(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class CompositeStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public CompositeStatement(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
public class DeclareTableStm : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public DeclareTableStm(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class EmptyStatementNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public EmptyStatementNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ExecutionScope : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExecutionScope(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ExpressionList : ScriptNodeList<ColumnExpression>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExpressionList(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is ColumnExpression) Add((ColumnExpression)part); } }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ExpressionNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExpressionNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ExpressionNode2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExpressionNode2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class FilterItem : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public FilterItem(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public virtual TiposOperador Operator { get; set; }
}
internal class GroupClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public GroupClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class GroupNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public GroupNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Grouping : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Grouping(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class HavingTerm : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public HavingTerm(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Identifier2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Identifier2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class JoinClause2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public JoinClause2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class JoinTypeNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public JoinTypeNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class KeyColumnSet : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public KeyColumnSet(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class LimitClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public LimitClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class MergeOptions : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public MergeOptions(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class MessageBase : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public MessageBase(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class NamedTable : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public NamedTable(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ObjectNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ObjectNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class OptionList : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public OptionList(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class OrderedExpression : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public OrderedExpression(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Owner : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Owner(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ProcedureNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ProcedureNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ProcedureNodeList : ScriptNodeList<PrefixedExpression>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ProcedureNodeList(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is PrefixedExpression) Add((PrefixedExpression)part); } }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class QueryRequest : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public QueryRequest(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class RowLimit : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public RowLimit(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ScriptClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ScriptClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ScriptFooter : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ScriptFooter(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SelectItem : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SelectItem(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SelectJoins : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SelectJoins(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SourceKind : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SourceKind(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SqlNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SqlNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class StatementTarget : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public StatementTarget(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class StringListClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public StringListClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SubqueryScope : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SubqueryScope(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class TableDescriptorNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableDescriptorNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class TableNameNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableNameNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class TableReference : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableReference(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class TableReference3 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableReference3(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class TagHolder : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TagHolder(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ValueNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ValueNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class af : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public af(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ge : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ge(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class vp : ColumnExpression
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public vp(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    internal virtual IEnumerable<ColumnExpression> wg() { throw new NotSupportedException(GetType().Name); }
}
