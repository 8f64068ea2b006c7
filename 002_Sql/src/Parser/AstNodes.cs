// Node types that the grammar rules (NodeBuilder*.cs) and the statement classes build and
// call, and that the tree lacks. Each is a GrammarNode: it keeps the values of its rule's
// symbols, renders them in order and hands its node values on as children. Members that
// the callers read are kept values: called with no argument they give back what was set,
// with one they set it.
using System;
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

/// <summary>
/// Lets parser rules put together a syntax tree from untyped pieces: the node constructors take the
/// matched symbol values as a params array, and accessors over a name-keyed store give later stages
/// a place to attach and read facts such as names, tables and conditions. The list-shaped nodes
/// derive from ScriptNodeList and pick out of their parts only the elements of their item type,
/// while keeping the full array in Parts. The nodes derived from SqlStm, DMLStm, DeclarationStm and
/// ColumnExpression keep the array unfiltered and carry a private copy of the same dictionary
/// lookup. Literal-like nodes derive from ValueNode, whose Value is the first part, and only a few
/// types override ToSql. Enums hold the modes the rules choose between, and partial declarations
/// add members to Column, SqlNode, SelectStm and other shared types.
/// </summary>
internal enum AggregateFunction { Iif, SumIf, MaxIf, MinIf, CountIf, AvgIf }
internal class AggregateItem : GrammarNode
{
    public AggregateItem(params object[] parts) : base(parts) { }
}
internal class Alias : GrammarNode
{
    public Alias(params object[] parts) : base(parts) { }
}
internal class Alias2 : GrammarNode
{
    public Alias2(params object[] parts) : base(parts) { }
}
internal class AliasName : GrammarNode
{
    public AliasName(params object[] parts) : base(parts) { }
}
internal class AliasNode : GrammarNode
{
    public AliasNode(params object[] parts) : base(parts) { }
}
/// <summary>
/// Ejecutar, GetNodes and GetSelects are three separate keys in the node's store, so a value set
/// through one is not seen through another.
/// </summary>
internal class AliasedSelect : GrammarNode
{
    public AliasedSelect(params object[] parts) : base(parts) { }
    public dynamic Ejecutar(params object[] args) { return Find("Ejecutar", args); }
    public dynamic GetNodes(params object[] args) { return Find("GetNodes", args); }
    /// <summary>
    /// Plain auto-property: it starts null and is set by assignment, not by passing an argument as
    /// the method-style members beside it are.
    /// </summary>
    public dynamic TagList { get; set; }
    public dynamic GetSelects(params object[] args) { return Find("GetSelects", args); }
}
internal class AltNode : GrammarNode
{
    public AltNode(params object[] parts) : base(parts) { }
    public dynamic Text { get; set; }
}
internal class ArgumentClause : GrammarNode
{
    public ArgumentClause(params object[] parts) : base(parts) { }
}
internal class AssignmentSelect : GrammarNode
{
    public AssignmentSelect(params object[] parts) : base(parts) { }
}
internal class AssignmentTarget : GrammarNode
{
    public AssignmentTarget(params object[] parts) : base(parts) { }
}
internal class BinaryExpression : GrammarNode
{
    public BinaryExpression(params object[] parts) : base(parts) { }
}
internal class Block : GrammarNode
{
    public Block(params object[] parts) : base(parts) { }
}
internal class BlockIdentifier : GrammarNode
{
    public BlockIdentifier(params object[] parts) : base(parts) { }
}
internal class Bound : GrammarNode
{
    public Bound(params object[] parts) : base(parts) { }
    /// <summary>
    /// The base Text refuses the call with NotSupportedException carrying the run-time type name,
    /// so a plain Bound reports "Bound". A string can be had from Text only through a subclass that
    /// overrides it.
    /// </summary>
    public virtual string Text() { throw new NotSupportedException(GetType().Name); }
}
internal class BusinessItem : GrammarNode
{
    public BusinessItem(params object[] parts) : base(parts) { }
}
internal class CheckNode : GrammarNode
{
    public CheckNode(params object[] parts) : base(parts) { }
}
internal class ChildNodeCollection : GrammarNode
{
    public ChildNodeCollection(params object[] parts) : base(parts) { }
    /// <summary>
    /// Despite its name, SetHolding both writes and reads: SetHolding(x) keeps x under the key
    /// "SetHolding", and SetHolding() gives it back. The other Set members in this file, such as
    /// SetSelection and SetEnabled, behave the same way.
    /// </summary>
    public dynamic SetHolding(params object[] args) { return Find("SetHolding", args); }
}
internal class Clause2 : GrammarNode
{
    public Clause2(params object[] parts) : base(parts) { }
}
internal class CleanedStringValue : GrammarNode
{
    public CleanedStringValue(params object[] parts) : base(parts) { }
}
namespace Sydadex.Sql {
partial class Column
{
    internal dynamic EnumerateDimensions(params object[] args) { throw new NotSupportedException("EnumerateDimensions"); }
    internal dynamic GetOwnerNode(params object[] args) { throw new NotSupportedException("GetOwnerNode"); }
    internal SourceEntry GetSourceEntry(params object[] args) { throw new NotSupportedException("GetSourceEntry"); }
}
}
internal class ColumnBinding : GrammarNode
{
    public ColumnBinding(params object[] parts) : base(parts) { }
}
/// <summary>
/// A list node over ColumnProjection that carries its own Parts array and name-keyed dictionary
/// next to the list items it holds.
/// </summary>
internal class ColumnConstraint : ScriptNodeList<ColumnProjection>
{
    internal readonly object[] Parts;
    /// <summary>
    /// Dictionary&lt;string, object&gt; compares keys ordinally and case-sensitively by default, so
    /// "getvalue" and "GetValue" are separate slots.
    /// </summary>
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    /// <summary>
    /// Reads when args is empty and writes otherwise. Reading an unset name yields null, because
    /// TryGetValue leaves v at its default. Writing stores only args[0], overwrites any earlier
    /// value for that name and returns null, and any further arguments are dropped. Example:
    /// Find("X", new object[] { 5, 6 }) stores 5, and a later Find("X", new object[0]) returns 5. A
    /// null args array throws NullReferenceException at args.Length.
    /// </summary>
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    /// <summary>
    /// Parts keeps every matched value in order, while only the ColumnProjection elements reach the
    /// list, in the same order and once per occurrence. Example: parts { "(", p1, ",", p2, ")" }
    /// leaves five entries in Parts and adds p1 and then p2. A null element fails the is test and
    /// is skipped, and an instance of a type derived from ColumnProjection passes it.
    /// </summary>
    public ColumnConstraint(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is ColumnProjection) Add((ColumnProjection)part); } }
}
internal class ColumnDefNode : GrammarNode
{
    public ColumnDefNode(params object[] parts) : base(parts) { }
}
internal class ColumnDefinition : GrammarNode
{
    public ColumnDefinition(params object[] parts) : base(parts) { }
}
internal class ColumnDefinitionList : ScriptNodeList<OptionItem>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    /// <summary>
    /// Only OptionItem elements, or instances of types derived from it, enter the list. Any other
    /// part, including other node types, can be reached only through Parts.
    /// </summary>
    public ColumnDefinitionList(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is OptionItem) Add((OptionItem)part); } }
}
internal class ColumnDefinitionNode : GrammarNode
{
    public ColumnDefinitionNode(params object[] parts) : base(parts) { }
}
partial class ColumnExpression
{
    internal dynamic HasAllColumns(params object[] args) { throw new NotSupportedException("HasAllColumns"); }
    internal dynamic IsAggregate(params object[] args) { throw new NotSupportedException("IsAggregate"); }
    internal dynamic IsDynamic(params object[] args) { throw new NotSupportedException("IsDynamic"); }
    internal dynamic IsReference(params object[] args) { throw new NotSupportedException("IsReference"); }
    internal dynamic IsInteger(params object[] args) { throw new NotSupportedException("IsInteger"); }
    internal List<TableReference> GetTableReferences(params object[] args) { throw new NotSupportedException("GetTableReferences"); }
    internal List<ExpressionNode2> GetColumnEntries(params object[] args) { throw new NotSupportedException("GetColumnEntries"); }
    internal dynamic IsIdentifier(params object[] args) { throw new NotSupportedException("IsIdentifier"); }
    internal dynamic GetIdentifier(params object[] args) { throw new NotSupportedException("GetIdentifier"); }
}
internal class ColumnItem : GrammarNode
{
    public ColumnItem(params object[] parts) : base(parts) { }
}
internal class ColumnList : GrammarNode
{
    public ColumnList(params object[] parts) : base(parts) { }
}
internal class ColumnList2 : GrammarNode
{
    public ColumnList2(params object[] parts) : base(parts) { }
}
internal class ColumnListClause : GrammarNode
{
    public ColumnListClause(params object[] parts) : base(parts) { }
}
internal class ColumnListItemNode : GrammarNode
{
    public ColumnListItemNode(params object[] parts) : base(parts) { }
}
internal class ColumnMapping : GrammarNode
{
    public ColumnMapping(params object[] parts) : base(parts) { }
    /// <summary>
    /// Both string accessors cast the kept object directly. A kept value that is not a string, such
    /// as a node, throws InvalidCastException when read, and a null value reads as null.
    /// </summary>
    public string GetAlias(params object[] args) { return (string)Find("GetAlias", args); }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
    /// <summary>
    /// When the store gives null, each call returns a new empty list, so names added to such a
    /// result are not kept. Pass the list in once with GetTableNames(list), and later reads return
    /// what was kept.
    /// </summary>
    public List<string> GetTableNames(params object[] args) { return (List<string>)Find("GetTableNames", args) ?? new List<string>(); }
    /// <summary>
    /// The result is dynamic, so a caller that writes if (mapping.HasTableName()) needs a bool kept
    /// there. A null read cannot be converted to bool and throws a RuntimeBinderException at run
    /// time; this holds for the other Is and Has members in this file too.
    /// </summary>
    public dynamic HasTableName(params object[] args) { return Find("HasTableName", args); }
}
internal class ColumnMappingList : GrammarNode
{
    public ColumnMappingList(params object[] parts) : base(parts) { }
}
/// <summary>
/// Marked, SourceInfo and TagSource are plain dynamic auto-properties. They start null and are read
/// and written by member access, not through the kept-value store.
/// </summary>
internal class ColumnMetadata : GrammarNode
{
    public ColumnMetadata(params object[] parts) : base(parts) { }
    public dynamic Marked { get; set; }
    public dynamic SourceInfo { get; set; }
    public dynamic TagSource { get; set; }
}
internal class ColumnName : GrammarNode
{
    public ColumnName(params object[] parts) : base(parts) { }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
    public dynamic GetProjection(params object[] args) { return Find("GetProjection", args); }
    public dynamic HasPrimaryKeyMark(params object[] args) { return Find("HasPrimaryKeyMark", args); }
}
internal class ColumnNode : GrammarNode
{
    public ColumnNode(params object[] parts) : base(parts) { }
}
/// <summary>
/// Derives from ColumnReference and, through it, from ValueNode. Its Value() is therefore the first
/// matched part and GetName comes from ColumnReference, while GetSourceName and GetTableName add
/// keys of its own.
/// </summary>
internal class ColumnProjection : ColumnReference
{
    public ColumnProjection(params object[] parts) : base(parts) { }
    public dynamic ColumnName { get; set; }
    public dynamic Text { get; set; }
    public string GetSourceName(params object[] args) { return (string)Find("GetSourceName", args); }
    public dynamic GetTableName(params object[] args) { return Find("GetTableName", args); }
}
internal class ColumnRef : GrammarNode
{
    public ColumnRef(params object[] parts) : base(parts) { }
}
internal class ColumnRef2 : GrammarNode
{
    public ColumnRef2(params object[] parts) : base(parts) { }
    public List<Sydadex.Sql.Column> GetColumns(params object[] args) { return (List<Sydadex.Sql.Column>)Find("GetColumns", args) ?? new List<Sydadex.Sql.Column>(); }
}
/// <summary>
/// As a ValueNode it answers Value() with its first part. GetColumn and GetName are kept values,
/// not lookups computed from that part.
/// </summary>
internal class ColumnReference : ValueNode
{
    public ColumnReference(params object[] parts) : base(parts) { }
    public static dynamic FindTable(params object[] args) { return null; }
    public dynamic GetColumn(params object[] args) { return Find("GetColumn", args); }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
}
internal class ColumnReference2 : GrammarNode
{
    public ColumnReference2(params object[] parts) : base(parts) { }
    public dynamic GetColumn(params object[] args) { return Find("GetColumn", args); }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
    public dynamic GetNameParts(params object[] args) { return Find("GetNameParts", args); }
    public List<CompositePredicate> GetPredicates(params object[] args) { return (List<CompositePredicate>)Find("GetPredicates", args) ?? new List<CompositePredicate>(); }
    public dynamic IsPrimaryKey { get; set; }
    public dynamic Target { get; set; }
}
/// <summary>
/// List node over GroupEntry. Because GroupEntry derives from SourceEntry and not the reverse, only
/// GroupEntry parts enter the list, and a plain SourceEntry among the parts stays only in Parts.
/// </summary>
internal class ColumnSelection : ScriptNodeList<GroupEntry>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public ColumnSelection(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is GroupEntry) Add((GroupEntry)part); } }
    /// <summary>
    /// These go through this class's own dictionary: RenderFrom(x) stores x and returns null, and
    /// RenderFrom() returns x, or null before any store. What they keep is independent of the list
    /// built in the constructor.
    /// </summary>
    public dynamic GetItems(params object[] args) { return Find("GetItems", args); }
    public dynamic RenderFrom(params object[] args) { return Find("RenderFrom", args); }
}
internal class ColumnSet : GrammarNode
{
    public ColumnSet(params object[] parts) : base(parts) { }
    public dynamic GetColumnNames(params object[] args) { return Find("GetColumnNames", args); }
    public dynamic HasColumns(params object[] args) { return Find("HasColumns", args); }
}
internal class ColumnStatement : GrammarNode
{
    public ColumnStatement(params object[] parts) : base(parts) { }
    public dynamic GetCalls(params object[] args) { return Find("GetCalls", args); }
    public dynamic GetProcedure(params object[] args) { return Find("GetProcedure", args); }
    public dynamic GetTableName(params object[] args) { return Find("GetTableName", args); }
}
internal class CompareExtended : GrammarNode
{
    public CompareExtended(params object[] parts) : base(parts) { }
}
internal class CompareNode : GrammarNode
{
    public CompareNode(params object[] parts) : base(parts) { }
}
partial class CompositePredicate
{
    internal List<ColumnMapping> GetColumnMappings(params object[] args) { throw new NotSupportedException("GetColumnMappings"); }
}
internal class CompositeStatement : GrammarNode
{
    public CompositeStatement(params object[] parts) : base(parts) { }
    /// <summary>
    /// Takes one object and forwards it to Append, so it grows the node rather than replacing a
    /// kept value the way GroupBody.Add does.
    /// </summary>
    public void Add(object part) { Append(part); }
    /// <summary>One part a line.</summary>
    internal override string ToSql(QueryContext c) { return RenderParts(c, "\r\n"); }
    public dynamic GetSelectList(params object[] args) { return Find("GetSelectList", args); }
}
internal class Condition : GrammarNode
{
    public Condition(params object[] parts) : base(parts) { }
}
internal class ConflictNode : GrammarNode
{
    public ConflictNode(params object[] parts) : base(parts) { }
    public dynamic SetSelection(params object[] args) { return Find("SetSelection", args); }
}
internal class ConstraintClause : GrammarNode
{
    public ConstraintClause(params object[] parts) : base(parts) { }
}
internal class ConstraintNode : GrammarNode
{
    public ConstraintNode(params object[] parts) : base(parts) { }
}
/// <summary>
/// Members take the values 0, 1 and 2 in order, so default(CreateMode) is Create. Inserting a
/// member before CreateOrReplace renumbers it, and any numeric value stored elsewhere would then
/// mean something else.
/// </summary>
internal enum CreateMode { Create, CreateOrAlter, CreateOrReplace }
internal class CreateStatement : GrammarNode
{
    public CreateStatement(params object[] parts) : base(parts) { }
}
internal class DatabaseName : GrammarNode
{
    public DatabaseName(params object[] parts) : base(parts) { }
}
internal class DeclareDatabase : GrammarNode
{
    public DeclareDatabase(params object[] parts) : base(parts) { }
}
/// <summary>
/// Declaration statement built from rule parts. It hands default(InstructionType), the enum's zero
/// value, to its base instead of a kind read from the parts, and keeps the parts unfiltered.
/// </summary>
internal class DeclareQuery : Sydadex.Sql.DeclarationStm
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public DeclareQuery(params object[] parts) : base(default(InstructionType)) { Parts = parts; }
    /// <summary>
    /// GetValue(null) binds null to the params array itself, so Find sees a null args and throws
    /// NullReferenceException. To store a null, call GetValue((object)null), which wraps it in a
    /// one-element array.
    /// </summary>
    public dynamic GetValue(params object[] args) { return Find("GetValue", args); }
}
namespace Sydadex.Sql {
public class DeclareTableStm : GrammarNode
{
    public DeclareTableStm(params object[] parts) : base(parts) { }
    public dynamic Source { get; set; }
}
}
internal class DistinctNode : GrammarNode
{
    public DistinctNode(params object[] parts) : base(parts) { }
}
internal class DmlSqlStatement : GrammarNode
{
    public DmlSqlStatement(params object[] parts) : base(parts) { }
}
partial class DmlStatementSequence
{
    internal dynamic EnumerateStatements(params object[] args) { throw new NotSupportedException("EnumerateStatements"); }
    internal dynamic SentenciasMaterializacion(params object[] args) { throw new NotSupportedException("SentenciasMaterializacion"); }
}
internal class DoubleValue : GrammarNode
{
    public DoubleValue(params object[] parts) : base(parts) { }
}
internal class EmptyArgumentNode : GrammarNode
{
    public EmptyArgumentNode(params object[] parts) : base(parts) { }
}
internal class EmptyClause : GrammarNode
{
    public EmptyClause(params object[] parts) : base(parts) { }
}
internal class EmptyNode : GrammarNode
{
    public EmptyNode(params object[] parts) : base(parts) { }
}
internal class EmptyStatementNode : GrammarNode
{
    public EmptyStatementNode(params object[] parts) : base(parts) { }
    /// <summary>
    /// SetArgument and GetStatements are unrelated keys: SetArgument(x) does not change what
    /// GetStatements() reads.
    /// </summary>
    public dynamic SetArgument(params object[] args) { return Find("SetArgument", args); }
    public dynamic GetStatements(params object[] args) { return Find("GetStatements", args); }
}
internal class EncabezadoResultado : GrammarNode
{
    public EncabezadoResultado(params object[] parts) : base(parts) { }
}
/// <summary>
/// Executable statement node on SqlStm. Like DeclareQuery, it passes the zero InstructionType to
/// its base and stores its parts without picking any of them out.
/// </summary>
internal class ExecuteAction : Sydadex.Sql.SqlStm
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public ExecuteAction(params object[] parts) : base(default(InstructionType)) { Parts = parts; }
    /// <summary>
    /// Dynamic auto-property that is null until assigned. Testing it in a condition before
    /// assignment fails at run time, because null does not convert to bool.
    /// </summary>
    public dynamic OmitirKeyWordExecute { get; set; }
}
internal class ExecutionScope : GrammarNode
{
    public ExecutionScope(params object[] parts) : base(parts) { }
    public dynamic GetTableName(params object[] args) { return Find("GetTableName", args); }
    /// <summary>
    /// Casts to Sydadex.Sql.TableReference2, which is a different type from the TableReference node
    /// in this file. Keeping a TableReference here makes the next read throw InvalidCastException.
    /// </summary>
    public Sydadex.Sql.TableReference2 GetTableReference(params object[] args) { return (Sydadex.Sql.TableReference2)Find("GetTableReference", args); }
    public dynamic SetFlag(params object[] args) { return Find("SetFlag", args); }
}
internal class ExistsNode : GrammarNode
{
    public ExistsNode(params object[] parts) : base(parts) { }
}
internal class ExpressionAlias : GrammarNode
{
    public ExpressionAlias(params object[] parts) : base(parts) { }
}
internal class ExpressionAssignment : GrammarNode
{
    public ExpressionAssignment(params object[] parts) : base(parts) { }
}
internal class ExpressionClause : GrammarNode
{
    public ExpressionClause(params object[] parts) : base(parts) { }
}
internal class ExpressionGroup : GrammarNode
{
    public ExpressionGroup(params object[] parts) : base(parts) { }
}
internal class ExpressionList : ScriptNodeList<ColumnExpression>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    /// <summary>
    /// Keeps ColumnExpression parts, and FunctionExpression parts too, since that class derives
    /// from ColumnExpression. A FilterItem part is not a ColumnExpression and stays only in Parts.
    /// </summary>
    public ExpressionList(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is ColumnExpression) Add((ColumnExpression)part); } }
}
internal class ExpressionNode : GrammarNode
{
    public ExpressionNode(params object[] parts) : base(parts) { }
}
internal class ExpressionNode2 : GrammarNode
{
    public ExpressionNode2(params object[] parts) : base(parts) { }
    public dynamic SetGroup(params object[] args) { return Find("SetGroup", args); }
}
internal class ExpressionWrapper2 : GrammarNode
{
    public ExpressionWrapper2(params object[] parts) : base(parts) { }
}
partial class FileTreeKey
{
}
/// <summary>
/// Predicate node for the IPredicateBase contract. Its operand fields and Negated flag are
/// protected, so they are set from derived types. The list accessors below come from the name-keyed
/// store and are not computed from Left and Right.
/// </summary>
internal class FilterItem : GrammarNode, IPredicateBase
{
    public FilterItem(params object[] parts) : base(parts) { }
    protected ColumnExpression Left;
    protected ColumnExpression Right;
    protected bool Negated;
    /// <summary>
    /// True only with a left operand and no right one. Example: Left = a and Right = null gives
    /// true; Left = a and Right = b gives false; Left = null gives false, because the is test fails
    /// on null.
    /// </summary>
    protected bool IsReference() { return Left is ColumnExpression && Right == null; }
    public dynamic IsColumn(params object[] args) { return Find("IsColumn", args); }
    public List<ColumnExpression> GetNestedExpressions(params object[] args) { return (List<ColumnExpression>)Find("GetNestedExpressions", args) ?? new List<ColumnExpression>(); }
    public dynamic buw(params object[] args) { return Find("buw", args); }
    public dynamic bux(params object[] args) { return Find("bux", args); }
    public dynamic buy(params object[] args) { return Find("buy", args); }
    public List<ExpressionNode2> GetColumnEntries(params object[] args) { return (List<ExpressionNode2>)Find("GetColumnEntries", args) ?? new List<ExpressionNode2>(); }
    public List<TableReference> GetTableReferences(params object[] args) { return (List<TableReference>)Find("GetTableReferences", args) ?? new List<TableReference>(); }
    /// <summary>
    /// Virtual auto-property, so a derived predicate can replace it with a computed operator. In
    /// this class it holds whatever was last assigned, starting at TiposOperador's zero value.
    /// </summary>
    public virtual TiposOperador Operator { get; set; }
}
internal class FormattedNode : GrammarNode
{
    public FormattedNode(params object[] parts) : base(parts) { }
}
internal class FromClause : GrammarNode
{
    public FromClause(params object[] parts) : base(parts) { }
    /// <summary>
    /// Static, so one value is shared by all FromClause instances and by every parse in the
    /// process. Setting it while building one statement changes what any other reader sees, on
    /// other threads as well.
    /// </summary>
    public static dynamic Subselect { get; set; }
    public static dynamic Table(params object[] args) { return null; }
}
internal class FromClause2 : GrammarNode
{
    public FromClause2(params object[] parts) : base(parts) { }
    public dynamic Predicate { get; set; }
}
internal class FromItemNode : GrammarNode
{
    public FromItemNode(params object[] parts) : base(parts) { }
    public dynamic SetSelection(params object[] args) { return Find("SetSelection", args); }
}
partial class FromSelectNode
{
    internal dynamic SetDistinct(params object[] args) { throw new NotSupportedException("SetDistinct"); }
}
internal class FunctionCall : GrammarNode
{
    public FunctionCall(params object[] parts) : base(parts) { }
}
internal class FunctionCall2 : GrammarNode
{
    public FunctionCall2(params object[] parts) : base(parts) { }
}
internal class GroupBody : GrammarNode
{
    public GroupBody(params object[] parts) : base(parts) { }
    /// <summary>
    /// Add, AddPair and Complete are kept values, not accumulators: after Add(a) and then Add(b),
    /// Add() returns b and a is gone. GetCount reads a key of its own and does not count the Add
    /// calls.
    /// </summary>
    public dynamic Add(params object[] args) { return Find("Add", args); }
    public dynamic AddPair(params object[] args) { return Find("AddPair", args); }
    public dynamic Complete(params object[] args) { return Find("Complete", args); }
    public dynamic GetCount(params object[] args) { return Find("GetCount", args); }
}
internal class GroupClause : GrammarNode
{
    public GroupClause(params object[] parts) : base(parts) { }
    public dynamic bon { get; set; }
    public dynamic GetExpressions(params object[] args) { return Find("GetExpressions", args); }
    public dynamic GetName(params object[] args) { return Find("GetName", args); }
    public dynamic GetLogger(params object[] args) { return Find("GetLogger", args); }
}
internal class GroupEntry : SourceEntry
{
    public GroupEntry(params object[] parts) : base(parts) { }
    /// <summary>
    /// Declares a Query property with the same name as SourceEntry.Query and so hides it. Code
    /// holding the entry as a SourceEntry reads and writes a separate property from code holding it
    /// as a GroupEntry.
    /// </summary>
    public dynamic Query { get; set; }
    public string GetAlias(params object[] args) { return (string)Find("GetAlias", args); }
    public List<Sydadex.Sql.Column> GetColumns(params object[] args) { return (List<Sydadex.Sql.Column>)Find("GetColumns", args) ?? new List<Sydadex.Sql.Column>(); }
}
internal class GroupItem : GrammarNode
{
    public GroupItem(params object[] parts) : base(parts) { }
}
internal class GroupNode : GrammarNode
{
    public GroupNode(params object[] parts) : base(parts) { }
    public dynamic Predicate { get; set; }
    public List<dynamic> GetClauses(params object[] args) { return (List<dynamic>)Find("GetClauses", args) ?? new List<dynamic>(); }
}
internal class GroupPair : GrammarNode
{
    public GroupPair(params object[] parts) : base(parts) { }
}
internal class Grouping : GrammarNode
{
    public Grouping(params object[] parts) : base(parts) { }
    public dynamic IsCompound(params object[] args) { return Find("IsCompound", args); }
}
internal class Grouping2 : GrammarNode
{
    public Grouping2(params object[] parts) : base(parts) { }
}
internal class GroupingNode : GrammarNode
{
    public GroupingNode(params object[] parts) : base(parts) { }
}
internal class HandlerIdentifier : GrammarNode
{
    public HandlerIdentifier(params object[] parts) : base(parts) { }
}
internal class HavingClause : GrammarNode
{
    public HavingClause(params object[] parts) : base(parts) { }
}
internal class HavingTerm : GrammarNode
{
    public HavingTerm(params object[] parts) : base(parts) { }
}
internal class Identifier : GrammarNode
{
    public Identifier(params object[] parts) : base(parts) { }
}
internal class Identifier2 : GrammarNode
{
    public Identifier2(params object[] parts) : base(parts) { }
    public dynamic GetName(params object[] args) { return Find("GetName", args); }
}
internal class InNode : GrammarNode
{
    public InNode(params object[] parts) : base(parts) { }
}
internal class InValues : GrammarNode
{
    public InValues(params object[] parts) : base(parts) { }
}
internal class IndexNode : GrammarNode
{
    public IndexNode(params object[] parts) : base(parts) { }
}
internal class InsertClause : GrammarNode
{
    public InsertClause(params object[] parts) : base(parts) { }
}
/// <summary>
/// All has the value 0, so default(InsertMode) is All.
/// </summary>
internal enum InsertMode { All, Distinct }
internal class InsertSource : GrammarNode
{
    public InsertSource(params object[] parts) : base(parts) { }
}
/// <summary>
/// Inherits Value() and ValueType() unchanged, so ValueType reports the run-time type of the first
/// part. A part holding 42 as an int gives Int32, and a part holding the digits as a string gives
/// String.
/// </summary>
internal class IntegerValue : ValueNode
{
    public IntegerValue(params object[] parts) : base(parts) { }
}
internal class ItemName : GrammarNode
{
    public ItemName(params object[] parts) : base(parts) { }
}
internal class ItemReference : GrammarNode
{
    public ItemReference(params object[] parts) : base(parts) { }
}
internal class ItemWrapper : GrammarNode
{
    public ItemWrapper(params object[] parts) : base(parts) { }
}
internal class Join : Sydadex.Sql.DMLStm
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    /// <summary>
    /// Join is a DMLStm that passes the zero InstructionType to its base. FirstTable is an ordinary
    /// property, apart from the dictionary that Find keeps.
    /// </summary>
    public Join(params object[] parts) : base(default(InstructionType)) { Parts = parts; }
    public dynamic FirstTable { get; set; }
}
internal class JoinClause : GrammarNode
{
    public JoinClause(params object[] parts) : base(parts) { }
}
/// <summary>
/// String-literal node. Value() from ValueNode gives the first part, and Text converts it with
/// Convert.ToString, which formats with the current culture, so a double 1.5 can come out as 1,5.
/// ToSql wraps Text in single quotes and doubles each inner quote, so it's renders as 'it''s'.
/// </summary>
internal class JoinClause2 : ValueNode
{
    public JoinClause2(params object[] parts) : base(parts) { }
    /// <summary>The text of a quoted string, without its quotes.</summary>
    public string Text { get { return Convert.ToString(Value()); } }
    /// <summary>A SQL string literal.</summary>
    internal override string ToSql(QueryContext c) { return "'" + Text.Replace("'", "''") + "'"; }
}
internal class JoinClause3 : GrammarNode
{
    public JoinClause3(params object[] parts) : base(parts) { }
}
/// <summary>
/// First, Rest and Last take the values 0, 1 and 2, so default(JoinKind) is First.
/// </summary>
internal enum JoinKind { First, Rest, Last }
/// <summary>
/// default(JoinMode) is InnerJoin, the member with value 0.
/// </summary>
internal enum JoinMode { InnerJoin, LeftJoin, RightJoin, FullJoin }
internal class JoinNode : GrammarNode
{
    public JoinNode(params object[] parts) : base(parts) { }
}
internal class JoinNode2 : GrammarNode
{
    public JoinNode2(params object[] parts) : base(parts) { }
}
namespace Sydadex.Sql.Parsing { internal enum JoinType { Normal, Step, Catch, Try } }
internal class JoinTypeNode : GrammarNode
{
    public JoinTypeNode(params object[] parts) : base(parts) { }
    public dynamic NombreAlias { get; set; }
}
internal class KeyColumnSet : GrammarNode
{
    public KeyColumnSet(params object[] parts) : base(parts) { }
}
internal class KeyDefinition : GrammarNode
{
    public KeyDefinition(params object[] parts) : base(parts) { }
}
internal class KeywordCommand : GrammarNode
{
    public KeywordCommand(params object[] parts) : base(parts) { }
}
internal class KeywordNode : GrammarNode
{
    public KeywordNode(params object[] parts) : base(parts) { }
}
internal class KeywordStatement : GrammarNode
{
    public KeywordStatement(params object[] parts) : base(parts) { }
}
internal class LimitClause : GrammarNode
{
    public LimitClause(params object[] parts) : base(parts) { }
}
internal class LimitSource : GrammarNode
{
    public LimitSource(params object[] parts) : base(parts) { }
}
internal class ListNode : GrammarNode
{
    public ListNode(params object[] parts) : base(parts) { }
    public dynamic SetItem(params object[] args) { return Find("SetItem", args); }
}
internal class LoadStatement : GrammarNode
{
    public LoadStatement(params object[] parts) : base(parts) { }
}
/// <summary>
/// Inherits GetName from Identifier2, so a log name is read and set through the same GetName key as
/// any Identifier2.
/// </summary>
internal class LogName : Identifier2
{
    public LogName(params object[] parts) : base(parts) { }
}
internal class LogRun : GrammarNode
{
    public LogRun(params object[] parts) : base(parts) { }
}
/// <summary>
/// Gets the Body property from ScriptClause and adds no members of its own.
/// </summary>
internal class LogSection : ScriptClause
{
    public LogSection(params object[] parts) : base(parts) { }
}
internal enum LogSectionKind { Start, Finish, Success, Failure }
internal class MappingName : GrammarNode
{
    public MappingName(params object[] parts) : base(parts) { }
}
internal class MergeClause : GrammarNode
{
    public MergeClause(params object[] parts) : base(parts) { }
}
/// <summary>
/// None has the value 0, so default(MergeKind) is None.
/// </summary>
internal enum MergeKind { None, Insert, Update, Composite }
/// <summary>
/// Columns, GetCondition and the five Is, Has and Set members each use a key of their own.
/// SetUpdate(x) keeps x and does not change IsEnabled() or any other flag.
/// </summary>
internal class MergeOptions : GrammarNode
{
    public MergeOptions(params object[] parts) : base(parts) { }
    public dynamic Columns(params object[] args) { return Find("Columns", args); }
    public dynamic GetCondition(params object[] args) { return Find("GetCondition", args); }
    public dynamic HasRows(params object[] args) { return Find("HasRows", args); }
    public dynamic IsDefined(params object[] args) { return Find("IsDefined", args); }
    public dynamic IsEnabled(params object[] args) { return Find("IsEnabled", args); }
    public dynamic IsForced(params object[] args) { return Find("IsForced", args); }
    public dynamic SetUpdate(params object[] args) { return Find("SetUpdate", args); }
}
internal class MessageBase : GrammarNode
{
    public MessageBase(params object[] parts) : base(parts) { }
    /// <summary>
    /// In this class only the IEnumerable&lt;string&gt; constructor fills this list, so a node
    /// built from params parts starts with it empty.
    /// </summary>
    protected readonly List<string> _items = new List<string>();
    /// <summary>
    /// A List&lt;string&gt; argument picks this constructor, because it converts to
    /// IEnumerable&lt;string&gt; without params expansion; a single string goes to the params
    /// constructor, since string is IEnumerable&lt;char&gt;. The sequence object becomes the only
    /// part. AddRange copies its strings into _items when the node is built, so later changes to
    /// the sequence do not reach _items, and a null sequence throws ArgumentNullException from
    /// AddRange.
    /// </summary>
    public MessageBase(IEnumerable<string> items) : base(new object[] { items }) { _items.AddRange(items); }
    /// <summary>
    /// Renders through ToString rather than through the parts, so what a message node adds to the
    /// SQL depends on the ToString of its run-time type. The strings in _items appear only if that
    /// ToString uses them.
    /// </summary>
    internal override string ToSql(QueryContext c) { return ToString(); }
}
internal class NameValue : GrammarNode
{
    public NameValue(params object[] parts) : base(parts) { }
}
internal class NamedJoin : GrammarNode
{
    public NamedJoin(params object[] parts) : base(parts) { }
}
internal class NamedTable : GrammarNode
{
    public NamedTable(params object[] parts) : base(parts) { }
    /// <summary>
    /// GetColumns and Columns look alike but use the keys "GetColumns" and "Columns", so a list
    /// given to one is not seen by the other. A read that finds nothing gives a new empty list.
    /// </summary>
    public List<Sydadex.Sql.Column> GetColumns(params object[] args) { return (List<Sydadex.Sql.Column>)Find("GetColumns", args) ?? new List<Sydadex.Sql.Column>(); }
    public List<Sydadex.Sql.ITabla> Tables(params object[] args) { return (List<Sydadex.Sql.ITabla>)Find("Tables", args) ?? new List<Sydadex.Sql.ITabla>(); }
    public dynamic dlw { get; set; }
    public dynamic PostProcessor { get; set; }
    public dynamic IsSelectAll { get; set; }
    public List<Sydadex.Sql.Column> Columns(params object[] args) { return (List<Sydadex.Sql.Column>)Find("Columns", args) ?? new List<Sydadex.Sql.Column>(); }
}
internal class NegatableFlag : GrammarNode
{
    public NegatableFlag(params object[] parts) : base(parts) { }
}
internal class NegatedCompare : GrammarNode
{
    public NegatedCompare(params object[] parts) : base(parts) { }
}
internal class ObjectDefinition : GrammarNode
{
    public ObjectDefinition(params object[] parts) : base(parts) { }
}
internal class ObjectName : GrammarNode
{
    public ObjectName(params object[] parts) : base(parts) { }
}
internal class ObjectNode : GrammarNode
{
    public ObjectNode(params object[] parts) : base(parts) { }
    public dynamic Name(params object[] args) { return Find("Name", args); }
    public dynamic SetContent(params object[] args) { return Find("SetContent", args); }
}
internal class ObjectTableBinding : GrammarNode
{
    public ObjectTableBinding(params object[] parts) : base(parts) { }
}
internal class OptionItem : GrammarNode
{
    public OptionItem(params object[] parts) : base(parts) { }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
    public dynamic IsFlagged(params object[] args) { return Find("IsFlagged", args); }
    public dynamic IsPrimary(params object[] args) { return Find("IsPrimary", args); }
    public dynamic IsRequired(params object[] args) { return Find("IsRequired", args); }
}
internal class OptionList : ScriptNodeList<OptionItem>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    /// <summary>
    /// Passing an OptionItem[] binds it as the parts array through array covariance, so its items
    /// are added one by one. Passing a List&lt;OptionItem&gt; makes the whole list a single part,
    /// which is not an OptionItem and adds nothing.
    /// </summary>
    public OptionList(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is OptionItem) Add((OptionItem)part); } }
}
internal class OptionValue : GrammarNode
{
    public OptionValue(params object[] parts) : base(parts) { }
}
internal class OrderBy : GrammarNode
{
    public OrderBy(params object[] parts) : base(parts) { }
}
internal class OrderItem : GrammarNode
{
    public OrderItem(params object[] parts) : base(parts) { }
}
internal class OrderedExpression : GrammarNode
{
    public OrderedExpression(params object[] parts) : base(parts) { }
    public dynamic Calls { get; set; }
    public dynamic GetFunction(params object[] args) { return Find("GetFunction", args); }
}
internal class OrderingNode : GrammarNode
{
    public OrderingNode(params object[] parts) : base(parts) { }
}
/// <summary>
/// Derives from ExpressionNode, so it can stand wherever an ExpressionNode is expected. Name is an
/// ordinary property, not a kept value.
/// </summary>
internal class Owner : ExpressionNode
{
    public Owner(params object[] parts) : base(parts) { }
    public dynamic Name { get; set; }
}
internal class Pair : GrammarNode
{
    public Pair(params object[] parts) : base(parts) { }
}
internal class Parameter : GrammarNode
{
    public Parameter(params object[] parts) : base(parts) { }
}
internal class ParameterItem : GrammarNode
{
    public ParameterItem(params object[] parts) : base(parts) { }
}
internal class ParameterType : GrammarNode
{
    public ParameterType(params object[] parts) : base(parts) { }
}
internal class ParenExpression : GrammarNode
{
    public ParenExpression(params object[] parts) : base(parts) { }
}
internal class PathNode : GrammarNode
{
    public PathNode(params object[] parts) : base(parts) { }
}
internal class PeriodExpression : GrammarNode
{
    public PeriodExpression(params object[] parts) : base(parts) { }
}
internal class PeriodFilter : GrammarNode
{
    public PeriodFilter(params object[] parts) : base(parts) { }
}
internal class Predicate2 : ValueNode
{
    public Predicate2(params object[] parts) : base(parts) { }
}
internal class PredicateGroup : GrammarNode
{
    public PredicateGroup(params object[] parts) : base(parts) { }
}
internal class ProcedureNode : GrammarNode
{
    public ProcedureNode(params object[] parts) : base(parts) { }
    public dynamic Calls { get; set; }
    public dynamic GetArguments(params object[] args) { return Find("GetArguments", args); }
    public dynamic GetTarget(params object[] args) { return Find("GetTarget", args); }
    public dynamic Identifier { get; set; }
}
internal class ProcedureNodeList : ScriptNodeList<PrefixedExpression>
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    /// <summary>
    /// Collects only PrefixedExpression parts; anything else, including ProcedureNode parts, stays
    /// only in Parts.
    /// </summary>
    public ProcedureNodeList(params object[] parts) { Parts = parts; foreach (object part in parts) { if (part is PrefixedExpression) Add((PrefixedExpression)part); } }
}
internal class ProjectionClause : GrammarNode
{
    public ProjectionClause(params object[] parts) : base(parts) { }
    /// <summary>
    /// GetConditions and SetConditions keep separate values. After SetConditions(x),
    /// GetConditions() does not give x; only GetConditions(x) sets what GetConditions() reads back.
    /// </summary>
    public dynamic GetConditions(params object[] args) { return Find("GetConditions", args); }
    public dynamic SetConditions(params object[] args) { return Find("SetConditions", args); }
}
internal class PropertyValueMapper : GrammarNode
{
    public PropertyValueMapper(params object[] parts) : base(parts) { }
}
internal class QueryRequest : GrammarNode
{
    public QueryRequest(params object[] parts) : base(parts) { }
    /// <summary>
    /// AddClause keeps a single clause value, which each call with an argument replaces. The three
    /// Get members read separate keys, so adding a clause does not make it visible through
    /// GetMergeClause or the others.
    /// </summary>
    public dynamic AddClause(params object[] args) { return Find("AddClause", args); }
    public dynamic GetColumnListClause(params object[] args) { return Find("GetColumnListClause", args); }
    public dynamic GetMergeClause(params object[] args) { return Find("GetMergeClause", args); }
    public dynamic GetProjectionClause(params object[] args) { return Find("GetProjectionClause", args); }
}
internal class RangeNode : GrammarNode
{
    public RangeNode(params object[] parts) : base(parts) { }
}
internal class RangeNode2 : GrammarNode
{
    public RangeNode2(params object[] parts) : base(parts) { }
}
internal class RefList : GrammarNode
{
    public RefList(params object[] parts) : base(parts) { }
    public dynamic coleccion { get; set; }
}
internal class RowLimit : GrammarNode
{
    public RowLimit(params object[] parts) : base(parts) { }
    public dynamic GetText(params object[] args) { return Find("GetText", args); }
}
internal enum RowScope { AllRows, PreviousRows, Range, Rows }
internal class ScalarOptionNode : GrammarNode
{
    public ScalarOptionNode(params object[] parts) : base(parts) { }
}
internal class SchemaInfoStatement : GrammarNode
{
    public SchemaInfoStatement(params object[] parts) : base(parts) { }
    public dynamic GetTableName(params object[] args) { return Find("GetTableName", args); }
}
internal class SchemaObjectName : GrammarNode
{
    public SchemaObjectName(params object[] parts) : base(parts) { }
}
internal class SchemaObjectReference : GrammarNode
{
    public SchemaObjectReference(params object[] parts) : base(parts) { }
}
internal class SchemaObjectStatement : GrammarNode
{
    public SchemaObjectStatement(params object[] parts) : base(parts) { }
}
internal class ScopedTable : GrammarNode
{
    public ScopedTable(params object[] parts) : base(parts) { }
}
internal class ScriptClause : GrammarNode
{
    public ScriptClause(params object[] parts) : base(parts) { }
    public dynamic Body { get; set; }
}
internal class ScriptFooter : GrammarNode
{
    public ScriptFooter(params object[] parts) : base(parts) { }
}
internal class ScriptStatementList : GrammarNode
{
    public ScriptStatementList(params object[] parts) : base(parts) { }
}
internal class SelectBuilder : GrammarNode
{
    public SelectBuilder(params object[] parts) : base(parts) { }
    public dynamic AddClause(params object[] args) { return Find("AddClause", args); }
}
internal class SelectItem : GrammarNode
{
    public SelectItem(params object[] parts) : base(parts) { }
    public dynamic Columns { get; set; }
    public static dynamic DistinctTables(params object[] args) { return null; }
    public string GetName(params object[] args) { return (string)Find("GetName", args); }
    /// <summary>
    /// Starts as an empty list for each instance, so KeyColumns.Add works without setup. Assigning
    /// null later makes reads return null again.
    /// </summary>
    public List<dynamic> KeyColumns { get; set; } = new List<dynamic>();
    public dynamic Matches(params object[] args) { return Find("Matches", args); }
    /// <summary>
    /// Returns whatever was kept, cast to SqlNode. It builds nothing itself, and a kept value of
    /// another type throws InvalidCastException.
    /// </summary>
    public SqlNode BuildSubquery(params object[] args) { return (SqlNode)Find("BuildSubquery", args); }
    public dynamic AddEntry(params object[] args) { return Find("AddEntry", args); }
}
internal class SelectJoins : GrammarNode
{
    public SelectJoins(params object[] parts) : base(parts) { }
    public dynamic Database { get; set; }
    /// <summary>
    /// BuildFromClause and GetSourceEntries are kept values too, so BuildFromClause() returns what
    /// was last passed to it rather than putting a FROM clause together.
    /// </summary>
    public dynamic BuildFromClause(params object[] args) { return Find("BuildFromClause", args); }
    public dynamic GetSourceEntries(params object[] args) { return Find("GetSourceEntries", args); }
    public dynamic IsDatabaseBacked(params object[] args) { return Find("IsDatabaseBacked", args); }
    public dynamic GetSnowFlake(params object[] args) { return Find("GetSnowFlake", args); }
}
internal class SelectList : GrammarNode
{
    public SelectList(params object[] parts) : base(parts) { }
    public dynamic Columns(params object[] args) { return Find("Columns", args); }
}
internal class SelectStatement : GrammarNode
{
    public SelectStatement(params object[] parts) : base(parts) { }
}
namespace Sydadex.Sql {
partial class SelectStm
{
    internal NamedTable emz { get; set; }
    internal dynamic OrdersByAlias(params object[] args) { throw new NotSupportedException("OrdersByAlias"); }
}
}
internal class SelectTargetNode : GrammarNode
{
    public SelectTargetNode(params object[] parts) : base(parts) { }
}
internal class Selection : GrammarNode
{
    public Selection(params object[] parts) : base(parts) { }
}
internal class SmptAccount : GrammarNode
{
    public SmptAccount(params object[] parts) : base(parts) { }
}
internal class SmtpAddress : GrammarNode
{
    public SmtpAddress(params object[] parts) : base(parts) { }
}
internal class SortCondition : GrammarNode
{
    public SortCondition(params object[] parts) : base(parts) { }
}
internal enum SortOrder { Bottom1u100pc }
internal class SourceKind : GrammarNode
{
    public SourceKind(params object[] parts) : base(parts) { }
    public dynamic Items { get; set; }
}
internal class SourceName : GrammarNode
{
    public SourceName(params object[] parts) : base(parts) { }
}
partial class SqlNode
{
    internal dynamic Body(params object[] args) { throw new NotSupportedException("Body"); }
    internal dynamic GetStatement(params object[] args) { throw new NotSupportedException("GetStatement"); }
    internal dynamic eva(params object[] args) { throw new NotSupportedException("eva"); }
}
namespace Sydadex.Sql {
partial class SqlStm
{
    internal dynamic GetTags(params object[] args) { throw new NotSupportedException("GetTags"); }
}
}
internal class SqlText : GrammarNode
{
    public SqlText(params object[] parts) : base(parts) { }
}
internal class StatementBlock : GrammarNode
{
    public StatementBlock(params object[] parts) : base(parts) { }
}
internal class StatementTarget : GrammarNode
{
    public StatementTarget(params object[] parts) : base(parts) { }
    /// <summary>
    /// These return dynamic, so a kept JoinMode, InsertMode or SortOrder comes back boxed and is
    /// converted at the caller at run time. A null read cannot be converted to an enum type and
    /// fails there.
    /// </summary>
    public dynamic GetJoinModifier(params object[] args) { return Find("GetJoinModifier", args); }
    public dynamic GetInsertMode(params object[] args) { return Find("GetInsertMode", args); }
    public dynamic GetSortOrder(params object[] args) { return Find("GetSortOrder", args); }
}
internal class StatementWrapperNode : GrammarNode
{
    public StatementWrapperNode(params object[] parts) : base(parts) { }
}
internal class StrategyWrapper : GrammarNode
{
    public StrategyWrapper(params object[] parts) : base(parts) { }
}
internal class StringListClause : GrammarNode
{
    public StringListClause(params object[] parts) : base(parts) { }
    /// <summary>One text a line.</summary>
    internal override string ToSql(QueryContext c) { return RenderParts(c, "\r\n"); }
}
internal class StringValue : GrammarNode
{
    public StringValue(params object[] parts) : base(parts) { }
}
internal class SubqueryExpression : GrammarNode
{
    public SubqueryExpression(params object[] parts) : base(parts) { }
}
internal class SubqueryHolderNode : GrammarNode
{
    public SubqueryHolderNode(params object[] parts) : base(parts) { }
}
internal class TableColumn : GrammarNode
{
    public TableColumn(params object[] parts) : base(parts) { }
    public dynamic HasName(params object[] args) { return Find("HasName", args); }
}
partial class TableColumnsStatement
{
    internal dynamic dta(params object[] args) { throw new NotSupportedException("dta"); }
}
internal class TableCommand : GrammarNode
{
    public TableCommand(params object[] parts) : base(parts) { }
}
internal class TableDefinition : GrammarNode
{
    public TableDefinition(params object[] parts) : base(parts) { }
}
internal class TableDescriptorNode : GrammarNode
{
    public TableDescriptorNode(params object[] parts) : base(parts) { }
}
internal class TableExport : GrammarNode
{
    public TableExport(params object[] parts) : base(parts) { }
}
internal class TableInfoStatement : GrammarNode
{
    public TableInfoStatement(params object[] parts) : base(parts) { }
    public dynamic GetTableName(params object[] args) { return Find("GetTableName", args); }
}
internal class TableMetadataStm : GrammarNode
{
    public TableMetadataStm(params object[] parts) : base(parts) { }
    public dynamic SetOption(params object[] args) { return Find("SetOption", args); }
}
internal class TableNameNode : GrammarNode
{
    public TableNameNode(params object[] parts) : base(parts) { }
}
internal class TableReference : GrammarNode
{
    public TableReference(params object[] parts) : base(parts) { }
    public dynamic IsTime(params object[] args) { return Find("IsTime", args); }
    public dynamic LinkedTables(params object[] args) { return Find("LinkedTables", args); }
    /// <summary>
    /// Typed ITabla auto-property, unlike the dynamic members beside it, so assignments to it are
    /// checked at compile time. It is separate from what IsTime and LinkedTables keep.
    /// </summary>
    public Sydadex.Sql.ITabla Tabla { get; set; }
}
/// <summary>
/// Implements IClause, so the node can be held wherever an IClause is accepted. Assignments is an
/// ordinary dynamic property.
/// </summary>
internal class TableReference3 : GrammarNode, IClause
{
    public TableReference3(params object[] parts) : base(parts) { }
    public dynamic Assignments { get; set; }
}
internal class TableReferenceNode : GrammarNode
{
    public TableReferenceNode(params object[] parts) : base(parts) { }
}
internal class TableSelector : GrammarNode
{
    public TableSelector(params object[] parts) : base(parts) { }
}
internal class Tag : GrammarNode
{
    public Tag(params object[] parts) : base(parts) { }
}
internal class TagHolder : GrammarNode
{
    public TagHolder(params object[] parts) : base(parts) { }
    public dynamic GetTags(params object[] args) { return Find("GetTags", args); }
}
internal class TextLiteral : GrammarNode
{
    public TextLiteral(params object[] parts) : base(parts) { }
}
internal class TextNode : GrammarNode
{
    public TextNode(params object[] parts) : base(parts) { }
}
namespace Sydadex.Sql {
partial class TextNotice
{
}
}
internal class TryBlockNode : GrammarNode
{
    public TryBlockNode(params object[] parts) : base(parts) { }
    public dynamic SetEnabled(params object[] args) { return Find("SetEnabled", args); }
}
internal class UpdateSetNode : GrammarNode
{
    public UpdateSetNode(params object[] parts) : base(parts) { }
    public dynamic SetSelection(params object[] args) { return Find("SetSelection", args); }
}
internal class UpsertNode : GrammarNode
{
    public UpsertNode(params object[] parts) : base(parts) { }
}
internal class ValueAssignNode : GrammarNode
{
    public ValueAssignNode(params object[] parts) : base(parts) { }
}
internal class ValueListNode : GrammarNode
{
    public ValueListNode(params object[] parts) : base(parts) { }
}
internal class ValueNode : GrammarNode
{
    public ValueNode(params object[] parts) : base(parts) { }
    /// <summary>The value the node stands for: the first value of its rule.</summary>
    public override object Value() { return Parts.Length > 0 ? Parts[0] : null; }
    /// <summary>
    /// Reports the run-time type of Value() and falls back to typeof(object) when that is null.
    /// Example: parts { 3.5 } give Double, parts { "x" } give String, and no parts or a null first
    /// part give Object. The method is virtual, so a derived literal can report a declared type
    /// instead.
    /// </summary>
    public virtual Type ValueType() { object value = Value(); return value == null ? typeof(object) : value.GetType(); }
}
internal class ValuesClause : GrammarNode
{
    public ValuesClause(params object[] parts) : base(parts) { }
}
internal class WhereNode : GrammarNode
{
    public WhereNode(params object[] parts) : base(parts) { }
}
internal class Wrapper : GrammarNode
{
    public Wrapper(params object[] parts) : base(parts) { }
}
internal class ParentScope : GrammarNode
{
    public ParentScope(params object[] parts) : base(parts) { }
    public dynamic Where { get; set; }
}
/// <summary>
/// Base of GroupEntry. Query and ces are plain properties, while GetBody is a kept value under its
/// own key.
/// </summary>
internal class SourceEntry : GrammarNode
{
    public SourceEntry(params object[] parts) : base(parts) { }
    public dynamic Query { get; set; }
    public dynamic ces { get; set; }
    public dynamic GetBody(params object[] args) { return Find("GetBody", args); }
}
internal class RelationTarget<T0, T1> : GrammarNode
{
    public RelationTarget(params object[] parts) : base(parts) { }
    /// <summary>
    /// Casts the kept value to ITabla, so keeping anything that does not implement ITabla makes the
    /// next read throw InvalidCastException.
    /// </summary>
    public Sydadex.Sql.ITabla Target(params object[] args) { return (Sydadex.Sql.ITabla)Find("Target", args); }
}
internal class RawSql : GrammarNode
{
    public RawSql(params object[] parts) : base(parts) { }
}
internal class UriValue : GrammarNode
{
    public UriValue(params object[] parts) : base(parts) { }
}
/// <summary>
/// Function-call expression on ColumnExpression, whose parameterless constructor runs first. The
/// parts are stored in Parts as given; they are not picked out or handed to the base constructor.
/// </summary>
internal class FunctionExpression : ColumnExpression
{
    internal readonly object[] Parts;
    private readonly Dictionary<string, object> values = new Dictionary<string, object>();
    private object Find(string name, object[] args) { if (args.Length == 0) { object v; values.TryGetValue(name, out v); return v; } values[name] = args[0]; return null; }
    public FunctionExpression(params object[] parts) { Parts = parts; }
}
