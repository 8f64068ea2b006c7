// Node types that the grammar rules and the statement classes use and that the tree lacks.
// Each keeps the values it is built with; members give back what they were set to.
using System;
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

internal enum AggregateFunction { Iif, SumIf, MaxIf, MinIf, CountIf, AvgIf }
internal class AggregateItem : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public AggregateItem(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Alias : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Alias(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Alias2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Alias2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class AliasName : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public AliasName(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class AliasNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public AliasNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class AliasedSelect : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public AliasedSelect(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic Ejecutar(params object[] args) { return Find("Ejecutar", args); }
    public dynamic GetNodes(params object[] args) { return Find("GetNodes", args); }
    public dynamic dpo { get; set; }
    public dynamic elm(params object[] args) { return Find("elm", args); }
}
internal class AltNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public AltNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic Text { get; set; }
}
internal class ArgumentClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ArgumentClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class AssignmentSelect : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public AssignmentSelect(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class AssignmentTarget : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public AssignmentTarget(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class BinaryExpression : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public BinaryExpression(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Block : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Block(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class BlockIdentifier : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public BlockIdentifier(params object[] parts) { Parts = parts; }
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
internal class BusinessItem : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public BusinessItem(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class CheckNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public CheckNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ChildNodeCollection : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ChildNodeCollection(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic SetHolding(params object[] args) { return Find("SetHolding", args); }
}
internal class Clause2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Clause2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class CleanedStringValue : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public CleanedStringValue(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
namespace Sydadex.Sql {
partial class Column
{
    internal dynamic EnumerateDimensions(params object[] args) { throw new NotSupportedException("EnumerateDimensions"); }
    internal List<ColumnReference> GetColumnReferences(params object[] args) { throw new NotSupportedException("GetColumnReferences"); }
    internal Sydadex.Sql.SqlDialect GetDialect(params object[] args) { throw new NotSupportedException("GetDialect"); }
    internal dynamic GetOwnerNode(params object[] args) { throw new NotSupportedException("GetOwnerNode"); }
    internal Sydadex.Sql.SelectStm GetSelect(params object[] args) { throw new NotSupportedException("GetSelect"); }
    internal ge ddh(params object[] args) { throw new NotSupportedException("ddh"); }
}
}
internal class ColumnBinding : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnBinding(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnConstraint : ScriptNodeList<ColumnProjection>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnConstraint(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is ColumnProjection) Add((ColumnProjection)part); } }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnDefNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnDefNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnDefinition : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnDefinition(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnDefinitionList : ScriptNodeList<OptionItem>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnDefinitionList(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is OptionItem) Add((OptionItem)part); } }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnDefinitionNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnDefinitionNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
partial class ColumnExpression
{
    internal dynamic FindNodes(params object[] args) { throw new NotSupportedException("FindNodes"); }
    internal dynamic GetColumnReference(params object[] args) { throw new NotSupportedException("GetColumnReference"); }
    internal List<CompositePredicate> GetPredicates(params object[] args) { throw new NotSupportedException("GetPredicates"); }
    internal dynamic GetReference(params object[] args) { throw new NotSupportedException("GetReference"); }
    internal List<ColumnReference2> GetReferences(params object[] args) { throw new NotSupportedException("GetReferences"); }
    internal dynamic HasAllColumns(params object[] args) { throw new NotSupportedException("HasAllColumns"); }
    internal dynamic IsAggregate(params object[] args) { throw new NotSupportedException("IsAggregate"); }
    internal dynamic IsColumn(params object[] args) { throw new NotSupportedException("IsColumn"); }
    internal dynamic IsDynamic(params object[] args) { throw new NotSupportedException("IsDynamic"); }
    internal dynamic IsReference(params object[] args) { throw new NotSupportedException("IsReference"); }
    internal dynamic IsSimple(params object[] args) { throw new NotSupportedException("IsSimple"); }
    internal dynamic IsUpdatable(params object[] args) { throw new NotSupportedException("IsUpdatable"); }
    internal dynamic SupportsEnumeration(params object[] args) { throw new NotSupportedException("SupportsEnumeration"); }
    internal List<TableReference> TableReferences(params object[] args) { throw new NotSupportedException("TableReferences"); }
    internal dynamic __n206660364d96c45d03f238e1(params object[] args) { throw new NotSupportedException("__n206660364d96c45d03f238e1"); }
    internal List<TableReference> __n8853654503838ae36238a0d6(params object[] args) { throw new NotSupportedException("__n8853654503838ae36238a0d6"); }
    internal List<ExpressionNode2> dhb(params object[] args) { throw new NotSupportedException("dhb"); }
    internal dynamic dih(params object[] args) { throw new NotSupportedException("dih"); }
    internal dynamic fbj(params object[] args) { throw new NotSupportedException("fbj"); }
}
internal class ColumnItem : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnItem(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnList : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnList(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnList2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnList2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnListClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnListClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnListItemNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnListItemNode(params object[] parts) { Parts = parts; }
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
    public string GetAlias(params object[] args) { return (string)Find("GetAlias", args); }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
    public List<string> fbn(params object[] args) { return new List<string>(); }
    public dynamic fbp(params object[] args) { return Find("fbp", args); }
}
internal class ColumnMappingList : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnMappingList(params object[] parts) { Parts = parts; }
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
    public dynamic Marked { get; set; }
    public dynamic SourceInfo { get; set; }
    public dynamic TagSource { get; set; }
}
internal class ColumnName : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnName(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
    public dynamic GetProjection(params object[] args) { return Find("GetProjection", args); }
    public dynamic HasPrimaryKeyMark(params object[] args) { return Find("HasPrimaryKeyMark", args); }
}
internal class ColumnNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ColumnProjection : ColumnReference
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnProjection(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic ColumnName { get; set; }
    public dynamic dlo { get; set; }
    public string dlq(params object[] args) { return (string)Find("dlq", args); }
    public dynamic dlr(params object[] args) { return Find("dlr", args); }
}
internal class ColumnRef : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnRef(params object[] parts) { Parts = parts; }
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
    public List<Sydadex.Sql.Column> GetColumns(params object[] args) { return new List<Sydadex.Sql.Column>(); }
}
internal class ColumnReference : ValueNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnReference(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public static dynamic FindTable(params object[] args) { return null; }
    public dynamic GetColumn(params object[] args) { return Find("GetColumn", args); }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
}
internal class ColumnReference2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnReference2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic GetColumn(params object[] args) { return Find("GetColumn", args); }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
    public List<CompositePredicate> GetPredicates(params object[] args) { return new List<CompositePredicate>(); }
    public dynamic Target { get; set; }
}
internal class ColumnSelection : ScriptNodeList<GroupEntry>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnSelection(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is GroupEntry) Add((GroupEntry)part); } }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic GetItems(params object[] args) { return Find("GetItems", args); }
    public dynamic cgf(params object[] args) { return Find("cgf", args); }
}
internal class ColumnSet : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnSet(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic GetColumnNames(params object[] args) { return Find("GetColumnNames", args); }
    public dynamic HasColumns(params object[] args) { return Find("HasColumns", args); }
}
internal class ColumnStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ColumnStatement(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic GetCalls(params object[] args) { return Find("GetCalls", args); }
    public dynamic GetProcedure(params object[] args) { return Find("GetProcedure", args); }
    public dynamic GetTableName(params object[] args) { return Find("GetTableName", args); }
}
internal class CompareExtended : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public CompareExtended(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class CompareNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public CompareNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
partial class CompositePredicate
{
    internal List<ColumnMapping> feo(params object[] args) { throw new NotSupportedException("feo"); }
}
internal class CompositeStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public CompositeStatement(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic Add(params object[] args) { return Find("Add", args); }
    public dynamic bxm(params object[] args) { return Find("bxm", args); }
    public dynamic eug(params object[] args) { return Find("eug", args); }
}
internal class Condition : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Condition(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ConflictNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ConflictNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic SetSelection(params object[] args) { return Find("SetSelection", args); }
}
internal class ConstraintClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ConstraintClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ConstraintNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ConstraintNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal enum CreateMode { Create, CreateOrAlter, CreateOrReplace }
internal class CreateStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public CreateStatement(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class DatabaseName : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public DatabaseName(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class DeclareDatabase : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public DeclareDatabase(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class DeclareQuery : Sydadex.Sql.DeclarationStm
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public DeclareQuery(params object[] parts) : base(default(InstructionType)) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic cif(params object[] args) { return Find("cif", args); }
}
namespace Sydadex.Sql {
public class DeclareTableStm : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public DeclareTableStm(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic Source { get; set; }
}
}
internal class DistinctNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public DistinctNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class DmlSqlStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public DmlSqlStatement(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
partial class DmlStatementSequence
{
    internal dynamic EnumerateStatements(params object[] args) { throw new NotSupportedException("EnumerateStatements"); }
    internal dynamic SentenciasMaterializacion(params object[] args) { throw new NotSupportedException("SentenciasMaterializacion"); }
}
internal class DoubleValue : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public DoubleValue(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class EmptyArgumentNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public EmptyArgumentNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class EmptyClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public EmptyClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class EmptyNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public EmptyNode(params object[] parts) { Parts = parts; }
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
    public dynamic SetArgument(params object[] args) { return Find("SetArgument", args); }
    public dynamic elm(params object[] args) { return Find("elm", args); }
}
internal class EncabezadoResultado : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public EncabezadoResultado(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ExecuteAction : Sydadex.Sql.SqlStm
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExecuteAction(params object[] parts) : base(default(InstructionType)) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic OmitirKeyWordExecute { get; set; }
}
internal class ExecutionScope : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExecutionScope(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic GetTableName(params object[] args) { return Find("GetTableName", args); }
    public Sydadex.Sql.TableReference2 GetTableReference(params object[] args) { return (Sydadex.Sql.TableReference2)Find("GetTableReference", args); }
    public dynamic SetFlag(params object[] args) { return Find("SetFlag", args); }
}
internal class ExistsNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExistsNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ExpressionAlias : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExpressionAlias(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ExpressionAssignment : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExpressionAssignment(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ExpressionClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExpressionClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ExpressionGroup : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExpressionGroup(params object[] parts) { Parts = parts; }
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
    public dynamic dgz(params object[] args) { return Find("dgz", args); }
}
internal class ExpressionWrapper2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ExpressionWrapper2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
partial class FileTreeKey
{
    internal dynamic bvl { get; set; }
}
internal class FilterItem : Sydadex.Sql.ScriptNode, IPredicateBase
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public FilterItem(params object[] parts) { Parts = parts; }
    protected ColumnExpression Left;
    protected ColumnExpression Right;
    protected bool Negated;
    protected bool IsReference() { return Left is ColumnExpression && Right == null; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic IsColumn(params object[] args) { return Find("IsColumn", args); }
    public List<ColumnExpression> buv(params object[] args) { return new List<ColumnExpression>(); }
    public dynamic buw(params object[] args) { return Find("buw", args); }
    public dynamic bux(params object[] args) { return Find("bux", args); }
    public dynamic buy(params object[] args) { return Find("buy", args); }
    public List<ExpressionNode2> etq(params object[] args) { return new List<ExpressionNode2>(); }
    public List<TableReference> ets(params object[] args) { return new List<TableReference>(); }
    public virtual TiposOperador Operator { get; set; }
}
internal class FormattedNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public FormattedNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class FromClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public FromClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public static dynamic Subselect { get; set; }
    public static dynamic Table(params object[] args) { return null; }
}
internal class FromClause2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public FromClause2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic Predicate { get; set; }
}
internal class FromItemNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public FromItemNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic SetSelection(params object[] args) { return Find("SetSelection", args); }
}
partial class FromSelectNode
{
    internal dynamic SetDistinct(params object[] args) { throw new NotSupportedException("SetDistinct"); }
}
internal class FunctionCall : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public FunctionCall(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class FunctionCall2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public FunctionCall2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class GroupBody : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public GroupBody(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic Add(params object[] args) { return Find("Add", args); }
    public dynamic AddPair(params object[] args) { return Find("AddPair", args); }
    public dynamic Complete(params object[] args) { return Find("Complete", args); }
    public dynamic GetCount(params object[] args) { return Find("GetCount", args); }
}
internal class GroupClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public GroupClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic bon { get; set; }
    public dynamic boo(params object[] args) { return Find("boo", args); }
    public dynamic esq(params object[] args) { return Find("esq", args); }
    public dynamic esr(params object[] args) { return Find("esr", args); }
}
internal class GroupEntry : ge
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public GroupEntry(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic cer { get; set; }
    public string evw(params object[] args) { return (string)Find("evw", args); }
    public List<Sydadex.Sql.Column> evx(params object[] args) { return new List<Sydadex.Sql.Column>(); }
}
internal class GroupItem : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public GroupItem(params object[] parts) { Parts = parts; }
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
    public dynamic Predicate { get; set; }
    public List<dynamic> clp(params object[] args) { return new List<dynamic>(); }
}
internal class GroupPair : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public GroupPair(params object[] parts) { Parts = parts; }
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
    public dynamic IsCompound(params object[] args) { return Find("IsCompound", args); }
}
internal class Grouping2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Grouping2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class GroupingNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public GroupingNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class HandlerIdentifier : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public HandlerIdentifier(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class HavingClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public HavingClause(params object[] parts) { Parts = parts; }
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
internal class Identifier : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Identifier(params object[] parts) { Parts = parts; }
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
    public dynamic bvm(params object[] args) { return Find("bvm", args); }
}
internal class InNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public InNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class InValues : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public InValues(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class IndexNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public IndexNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class InsertClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public InsertClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal enum InsertMode { All, Distinct }
internal class InsertSource : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public InsertSource(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class IntegerValue : ValueNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public IntegerValue(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ItemName : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ItemName(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ItemReference : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ItemReference(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
partial class ItemSpec
{
    internal string dse(params object[] args) { throw new NotSupportedException("dse"); }
    internal string dsf(params object[] args) { throw new NotSupportedException("dsf"); }
}
internal class ItemWrapper : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ItemWrapper(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
partial class ItemWrapper2
{
    internal dynamic drw(params object[] args) { throw new NotSupportedException("drw"); }
}
internal class Join : Sydadex.Sql.DMLStm
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Join(params object[] parts) : base(default(InstructionType)) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic wk { get; set; }
}
internal class JoinClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public JoinClause(params object[] parts) { Parts = parts; }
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
    public dynamic cnw { get; set; }
}
internal class JoinClause3 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public JoinClause3(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal enum JoinKind { First, Rest, Last }
internal enum JoinMode { InnerJoin, LeftJoin, RightJoin, FullJoin }
internal class JoinNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public JoinNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class JoinNode2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public JoinNode2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
partial class JoinPathFinder
{
    internal dynamic cur { get; set; }
}
internal enum JoinType { Normal, Step, Catch, Try }
internal class JoinTypeNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public JoinTypeNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic NombreAlias { get; set; }
}
internal class KeyColumnSet : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public KeyColumnSet(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class KeyDefinition : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public KeyDefinition(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class KeywordCommand : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public KeywordCommand(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class KeywordNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public KeywordNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class KeywordStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public KeywordStatement(params object[] parts) { Parts = parts; }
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
internal class LimitSource : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public LimitSource(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ListNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ListNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic SetItem(params object[] args) { return Find("SetItem", args); }
}
internal class LoadStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public LoadStatement(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class LogName : Identifier2
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public LogName(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class LogRun : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public LogRun(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class LogSection : ScriptClause
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public LogSection(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal enum LogSectionKind { Start, Finish, Success, Failure }
internal class MappingName : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public MappingName(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class MergeClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public MergeClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal enum MergeKind { None, Insert, Update, Composite }
internal class MergeOptions : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public MergeOptions(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic Columns(params object[] args) { return Find("Columns", args); }
    public dynamic GetCondition(params object[] args) { return Find("GetCondition", args); }
    public dynamic HasRows(params object[] args) { return Find("HasRows", args); }
    public dynamic IsDefined(params object[] args) { return Find("IsDefined", args); }
    public dynamic IsEnabled(params object[] args) { return Find("IsEnabled", args); }
    public dynamic IsForced(params object[] args) { return Find("IsForced", args); }
    public dynamic SetUpdate(params object[] args) { return Find("SetUpdate", args); }
}
internal class MessageBase : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public MessageBase(params object[] parts) { Parts = parts; }
    protected readonly List<string> _items = new List<string>();
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class NameValue : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public NameValue(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class NamedJoin : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public NamedJoin(params object[] parts) { Parts = parts; }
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
    public List<Sydadex.Sql.Column> GetColumns(params object[] args) { return new List<Sydadex.Sql.Column>(); }
    public List<Sydadex.Sql.ITabla> bpl(params object[] args) { return new List<Sydadex.Sql.ITabla>(); }
    public dynamic dlw { get; set; }
    public dynamic dlx { get; set; }
    public dynamic dlz { get; set; }
    public List<Sydadex.Sql.Column> dma(params object[] args) { return new List<Sydadex.Sql.Column>(); }
}
internal class NegatableFlag : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public NegatableFlag(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class NegatedCompare : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public NegatedCompare(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ObjectDefinition : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ObjectDefinition(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ObjectName : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ObjectName(params object[] parts) { Parts = parts; }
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
    public dynamic Name(params object[] args) { return Find("Name", args); }
    public dynamic SetContent(params object[] args) { return Find("SetContent", args); }
}
internal class ObjectTableBinding : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ObjectTableBinding(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class OptionItem : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public OptionItem(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
    public dynamic IsFlagged(params object[] args) { return Find("IsFlagged", args); }
    public dynamic IsPrimary(params object[] args) { return Find("IsPrimary", args); }
    public dynamic IsRequired(params object[] args) { return Find("IsRequired", args); }
}
internal class OptionList : ScriptNodeList<OptionItem>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public OptionList(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is OptionItem) Add((OptionItem)part); } }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class OptionValue : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public OptionValue(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class OrderBy : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public OrderBy(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class OrderItem : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public OrderItem(params object[] parts) { Parts = parts; }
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
    public dynamic Calls { get; set; }
    public dynamic GetFunction(params object[] args) { return Find("GetFunction", args); }
}
internal class OrderingNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public OrderingNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Owner : ExpressionNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Owner(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic bvl { get; set; }
}
internal class Pair : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Pair(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Parameter : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Parameter(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ParameterItem : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ParameterItem(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ParameterType : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ParameterType(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ParenExpression : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ParenExpression(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class PathNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public PathNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class PeriodExpression : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public PeriodExpression(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class PeriodFilter : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public PeriodFilter(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Predicate2 : ValueNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Predicate2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class PredicateGroup : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public PredicateGroup(params object[] parts) { Parts = parts; }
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
    public dynamic Calls { get; set; }
    public dynamic GetArguments(params object[] args) { return Find("GetArguments", args); }
    public dynamic GetTarget(params object[] args) { return Find("GetTarget", args); }
    public dynamic Identifier { get; set; }
}
internal class ProcedureNodeList : ScriptNodeList<PrefixedExpression>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ProcedureNodeList(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is PrefixedExpression) Add((PrefixedExpression)part); } }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ProjectionClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ProjectionClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic GetConditions(params object[] args) { return Find("GetConditions", args); }
    public dynamic SetConditions(params object[] args) { return Find("SetConditions", args); }
}
internal class PropertyValueMapper : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public PropertyValueMapper(params object[] parts) { Parts = parts; }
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
    public dynamic AddClause(params object[] args) { return Find("AddClause", args); }
    public dynamic GetColumnListClause(params object[] args) { return Find("GetColumnListClause", args); }
    public dynamic GetMergeClause(params object[] args) { return Find("GetMergeClause", args); }
    public dynamic GetProjectionClause(params object[] args) { return Find("GetProjectionClause", args); }
}
internal class RangeNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public RangeNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class RangeNode2 : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public RangeNode2(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class RefList : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public RefList(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic coleccion { get; set; }
}
internal static class RelationHelper
{
    public static dynamic Tables(params object[] args) { return null; }
}
internal class RowLimit : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public RowLimit(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic bor(params object[] args) { return Find("bor", args); }
}
internal enum RowScope { AllRows, PreviousRows, Range, Rows }
internal class ScalarOptionNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ScalarOptionNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SchemaInfoStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SchemaInfoStatement(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic GetTableName(params object[] args) { return Find("GetTableName", args); }
}
internal class SchemaObjectName : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SchemaObjectName(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SchemaObjectReference : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SchemaObjectReference(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SchemaObjectStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SchemaObjectStatement(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ScopedTable : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ScopedTable(params object[] parts) { Parts = parts; }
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
    public dynamic dfh { get; set; }
}
internal class ScriptFooter : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ScriptFooter(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
namespace Sydadex.Sql {
partial class ScriptNode
{
    internal dynamic Identifier(params object[] args) { throw new NotSupportedException("Identifier"); }
}
}
internal class ScriptStatementList : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ScriptStatementList(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SelectBuilder : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SelectBuilder(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic AddClause(params object[] args) { return Find("AddClause", args); }
}
internal class SelectItem : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SelectItem(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic Columns { get; set; }
    public static dynamic DistinctTables(params object[] args) { return null; }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
    public List<dynamic> csa { get; set; } = new List<dynamic>();
    public dynamic csm(params object[] args) { return Find("csm", args); }
    public static dynamic csn(params object[] args) { return null; }
    public dynamic exx(params object[] args) { return Find("exx", args); }
    public SqlNode exz(params object[] args) { return (SqlNode)Find("exz", args); }
    public dynamic eyf(params object[] args) { return Find("eyf", args); }
}
internal class SelectJoins : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SelectJoins(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic bpb { get; set; }
    public dynamic bpk(params object[] args) { return Find("bpk", args); }
    public dynamic esu(params object[] args) { return Find("esu", args); }
    public dynamic esv(params object[] args) { return Find("esv", args); }
    public dynamic esw(params object[] args) { return Find("esw", args); }
}
internal class SelectList : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SelectList(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic Columns(params object[] args) { return Find("Columns", args); }
}
internal class SelectStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SelectStatement(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
namespace Sydadex.Sql {
partial class SelectStm
{
    internal NamedTable emz { get; set; }
    internal NamedTable ffe(params object[] args) { throw new NotSupportedException("ffe"); }
    internal dynamic ffr(params object[] args) { throw new NotSupportedException("ffr"); }
}
}
internal class SelectTargetNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SelectTargetNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Selection : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Selection(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SmptAccount : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SmptAccount(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SmtpAddress : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SmtpAddress(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SortCondition : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SortCondition(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal enum SortOrder { Bottom1u100pc }
internal class SourceKind : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SourceKind(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic Items { get; set; }
}
internal class SourceName : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SourceName(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal static class SqlFormattingHelper
{
    public static dynamic GetCustomSource(params object[] args) { return null; }
    public static dynamic GetSequenceLines(params object[] args) { return null; }
    public static dynamic GetTempSchema(params object[] args) { return null; }
    public static dynamic HasCustomSource(params object[] args) { return null; }
    public static dynamic Posicionado(params object[] args) { return null; }
    public static dynamic UsesTempSchema(params object[] args) { return null; }
    public static dynamic dim(params object[] args) { return null; }
    public static dynamic din(params object[] args) { return null; }
}
partial class SqlNode
{
    internal dynamic byt(params object[] args) { throw new NotSupportedException("byt"); }
    internal dynamic eur(params object[] args) { throw new NotSupportedException("eur"); }
    internal dynamic eva(params object[] args) { throw new NotSupportedException("eva"); }
}
namespace Sydadex.Sql {
partial class SqlStm
{
    internal dynamic erk(params object[] args) { throw new NotSupportedException("erk"); }
}
}
internal class SqlText : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SqlText(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class StatementBlock : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public StatementBlock(params object[] parts) { Parts = parts; }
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
    public dynamic doy(params object[] args) { return Find("doy", args); }
    public dynamic fcb(params object[] args) { return Find("fcb", args); }
    public dynamic fcc(params object[] args) { return Find("fcc", args); }
}
internal class StatementWrapperNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public StatementWrapperNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class StrategyWrapper : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public StrategyWrapper(params object[] parts) { Parts = parts; }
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
internal class StringValue : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public StringValue(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SubqueryExpression : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SubqueryExpression(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class SubqueryHolderNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public SubqueryHolderNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class TableColumn : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableColumn(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic HasName(params object[] args) { return Find("HasName", args); }
}
partial class TableColumnsStatement
{
    internal dynamic dta(params object[] args) { throw new NotSupportedException("dta"); }
}
internal class TableCommand : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableCommand(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class TableDefinition : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableDefinition(params object[] parts) { Parts = parts; }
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
internal class TableExport : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableExport(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class TableInfoStatement : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableInfoStatement(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic GetTableName(params object[] args) { return Find("GetTableName", args); }
}
internal class TableMetadataStm : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableMetadataStm(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic SetOption(params object[] args) { return Find("SetOption", args); }
}
internal class TableNameNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableNameNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
partial class TableOptions
{
    internal dynamic dmm { get; set; }
}
internal class TableReference : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableReference(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic IsTime(params object[] args) { return Find("IsTime", args); }
    public dynamic LinkedTables(params object[] args) { return Find("LinkedTables", args); }
    public Sydadex.Sql.ITabla Tabla { get; set; }
}
internal class TableReference3 : Sydadex.Sql.ScriptNode, IClause
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableReference3(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic Assignments { get; set; }
    public dynamic cqx { get; set; }
}
internal class TableReferenceNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableReferenceNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class TableSelector : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TableSelector(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Tag : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Tag(params object[] parts) { Parts = parts; }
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
    public dynamic GetTags(params object[] args) { return Find("GetTags", args); }
}
internal class TextLiteral : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TextLiteral(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class TextNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TextNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
namespace Sydadex.Sql {
partial class TextNotice
{
    internal dynamic Message { get; set; }
}
}
internal class TryBlockNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public TryBlockNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic SetEnabled(params object[] args) { return Find("SetEnabled", args); }
}
internal class UpdateSetNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public UpdateSetNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic SetSelection(params object[] args) { return Find("SetSelection", args); }
}
internal class UpsertNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public UpsertNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ValueAssignNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ValueAssignNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class ValueListNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ValueListNode(params object[] parts) { Parts = parts; }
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
    public dynamic ValueType(params object[] args) { return Find("ValueType", args); }
}
internal class ValuesClause : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ValuesClause(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class WhereNode : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public WhereNode(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class Wrapper : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public Wrapper(params object[] parts) { Parts = parts; }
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
    public dynamic yt { get; set; }
}
internal class ge : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ge(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public dynamic cer { get; set; }
    public dynamic ces { get; set; }
    public dynamic ceu(params object[] args) { return Find("ceu", args); }
}
internal class ht<T0, T1> : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public ht(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public Sydadex.Sql.ITabla ckv(params object[] args) { return (Sydadex.Sql.ITabla)Find("ckv", args); }
}
internal static class pq
{
    public static dynamic dmd(params object[] args) { return null; }
}
internal class r : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public r(params object[] parts) { Parts = parts; }
    /// <summary>Read with no argument, set with one.</summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
}
internal class rk : Sydadex.Sql.ScriptNode
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    public rk(params object[] parts) { Parts = parts; }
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
