using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

internal sealed partial class NodeBuilder : NodeVisitor {

	/// <summary>
	/// Each Build method maps one grammar match to a tree node; c holds the matched items in source
	/// order, and a method reads them by index, so each index must track its grammar rule.
	/// ElementAtOrDefault returns null past the end, so a shorter match fails on the GetNode or Raw
	/// call rather than on the index.
	/// </summary>
	protected override object BuildEmpty(IEnumerable<ParseItem> c) {
		return null;
	}
	/// <summary>
	/// Appends to a list built by the recursive match: the existing GroupBody sits at index 1 and
	/// the new pair at index 0, so the list object is reused and returned rather than copied.
	/// </summary>
	protected override object BuildQueryAppend(IEnumerable<ParseItem> c) {
		var s = (GroupBody)c.ElementAtOrDefault(1).GetNode();
		s.AddPair((GroupPair)c.ElementAtOrDefault(0).GetNode());
		return s;
	}
	protected override object BuildQuery(IEnumerable<ParseItem> c) {
		return new GroupBody((GroupPair)c.ElementAtOrDefault(0).GetNode());
	}
	/// <summary>
	/// Takes the predicate from index 1 and the column expression from index 3; the reversed form
	/// below swaps them, so both spellings yield the same GroupPair shape.
	/// </summary>
	protected override object BuildPredicate2(IEnumerable<ParseItem> c) {
		return new GroupPair((CompositePredicate)c.ElementAtOrDefault(1).GetNode(), (ColumnExpression)c.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildPredicateReversed(IEnumerable<ParseItem> c) {
		return new GroupPair((CompositePredicate)c.ElementAtOrDefault(3).GetNode(), (ColumnExpression)c.ElementAtOrDefault(1).GetNode());
	}
	/// <summary>
	/// Returns the inner node of a bracketed or prefixed match unchanged, so no wrapper node is
	/// added to the tree.
	/// </summary>
	protected override object Unwrap(IEnumerable<ParseItem> c) {
		return c.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildNothing(IEnumerable<ParseItem> c) {
		return null;
	}
	/// <summary>
	/// The LimitClause at index 4 comes first in the constructor call although it follows the
	/// column expression at index 2 in the match.
	/// </summary>
	protected override object BuildTableSource(IEnumerable<ParseItem> c) {
		return new FormattedNode((LimitClause)c.ElementAtOrDefault(4).GetNode(), (ColumnExpression)c.ElementAtOrDefault(2).GetNode());
	}
	/// <summary>
	/// The aliased form has the limit clause at index 2, the expression at index 4 and the alias
	/// text at index 5, with the limit clause again passed first.
	/// </summary>
	protected override object BuildAliasedTableSource(IEnumerable<ParseItem> c) {
		return new FormattedNode((LimitClause)c.ElementAtOrDefault(2).GetNode(), (ColumnExpression)c.ElementAtOrDefault(4).GetNode(), Conversions.ToString(c.ElementAtOrDefault(5).GetNode()));
	}
	/// <summary>
	/// Returns the raw token text, not a built node, so callers receive a string.
	/// </summary>
	protected override object ReadValue(IEnumerable<ParseItem> c) {
		return c.ElementAtOrDefault(1).Raw;
	}
	protected override object Passthrough(IEnumerable<ParseItem> c) {
		return c.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildEmptyText(IEnumerable<ParseItem> c) {
		return string.Empty;
	}
	protected override object BuildNullNode(IEnumerable<ParseItem> c) {
		return null;
	}
	/// <summary>
	/// The name at index 1 goes through Conversions.ToString, so a null node becomes a null string
	/// and does not throw.
	/// </summary>
	protected override object BuildCreateStatement(IEnumerable<ParseItem> c) {
		return new CreateStatement(Conversions.ToString(c.ElementAtOrDefault(1).GetNode()), (ColumnList2)c.ElementAtOrDefault(2).GetNode(), (OrderBy)c.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildSelectionList(IEnumerable<ParseItem> c) {
		return Sydadex.Sql.ScriptNodeList<Selection>.Make(c);
	}
	protected override object BuildColumnList2(IEnumerable<ParseItem> c) {
		return new ColumnList2((Selection)c.ElementAtOrDefault(0).GetNode());
	}
	protected override object BuildEmptyColumnList(IEnumerable<ParseItem> c) {
		return new ColumnList2();
	}
	protected override object BuildSelection(IEnumerable<ParseItem> c) {
		var s = (ColumnExpression)c.ElementAtOrDefault(0).GetNode();
		return new Selection(s);
	}
	/// <summary>
	/// A distinct selection carries no column expression, only the flag.
	/// </summary>
	protected override object BuildDistinctSelection(IEnumerable<ParseItem> c) {
		return new Selection(true);
	}
	protected override object BuildNullSelection(IEnumerable<ParseItem> c) {
		return null;
	}
	protected override object BuildOrderItem(IEnumerable<ParseItem> c) {
		return new OrderItem((ExpressionList)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildOrderBy(IEnumerable<ParseItem> c) {
		return new OrderBy((OrderItem)c.ElementAtOrDefault(0).GetNode(), (ItemWrapper2)c.ElementAtOrDefault(1).GetNode());
	}
	/// <summary>
	/// These aggregate builders return plain enum values; BuildFunctionCallWithArgs and its
	/// siblings convert them back with Conversions.ToInteger, so the enum's integer values must
	/// stay within the range of int.
	/// </summary>
	protected override object BuildAvgIf(IEnumerable<ParseItem> c) {
		return AggregateFunction.AvgIf;
	}
	protected override object BuildCountIf(IEnumerable<ParseItem> c) {
		return AggregateFunction.CountIf;
	}
	protected override object BuildIif(IEnumerable<ParseItem> c) {
		return AggregateFunction.Iif;
	}
	protected override object BuildMaxIf(IEnumerable<ParseItem> c) {
		return AggregateFunction.MaxIf;
	}
	protected override object BuildMinIf(IEnumerable<ParseItem> c) {
		return AggregateFunction.MinIf;
	}
	protected override object BuildSumIf(IEnumerable<ParseItem> c) {
		return AggregateFunction.SumIf;
	}
	/// <summary>
	/// Arguments sit at even indices 2, 4 and 6 because the odd items are separators; the two
	/// shorter forms drop the trailing arguments in the same order.
	/// </summary>
	protected override object BuildFunctionCallWithArgs(IEnumerable<ParseItem> c) {
		return new FunctionCall2((AggregateFunction)Conversions.ToInteger(c.ElementAtOrDefault(0).GetNode()), (CompositePredicate)c.ElementAtOrDefault(2).GetNode(), (ColumnExpression)c.ElementAtOrDefault(4).GetNode(), (ColumnExpression)c.ElementAtOrDefault(6).GetNode());
	}
	protected override object BuildFunctionCall(IEnumerable<ParseItem> c) {
		return new FunctionCall2((AggregateFunction)Conversions.ToInteger(c.ElementAtOrDefault(0).GetNode()), (CompositePredicate)c.ElementAtOrDefault(2).GetNode(), (ColumnExpression)c.ElementAtOrDefault(4).GetNode());
	}
	protected override object BuildSimpleFunctionCall(IEnumerable<ParseItem> c) {
		return new FunctionCall2((AggregateFunction)Conversions.ToInteger(c.ElementAtOrDefault(0).GetNode()), (CompositePredicate)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildVariable(IEnumerable<ParseItem> c) {
		return new DatabaseName(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
	}
	protected override object BuildVariableStatement(IEnumerable<ParseItem> c) {
		var s = (DatabaseName)c.ElementAtOrDefault(2).GetNode();
		return new SelectJoins(s);
	}
	/// <summary>
	/// This form marks its child collection as holding before wrapping it, while BuildStatement2
	/// passes the collection on unmarked; the difference is set only here.
	/// </summary>
	protected override object BuildStatementWithOptions(IEnumerable<ParseItem> c) {
		var s = (JoinTypeNode)c.ElementAtOrDefault(2).GetNode();
		var children = (ChildNodeCollection)c.ElementAtOrDefault(3).GetNode();
		children.SetHolding(true);
		return new SelectJoins(s, children);
	}
	protected override object BuildBlockStatement(IEnumerable<ParseItem> c) {
		var s = (Block)c.ElementAtOrDefault(1).GetNode();
		return new SelectJoins(s);
	}
	protected override object BuildStatement2(IEnumerable<ParseItem> c) {
		var s = (JoinTypeNode)c.ElementAtOrDefault(1).GetNode();
		var children = (ChildNodeCollection)c.ElementAtOrDefault(2).GetNode();
		return new SelectJoins(s, children);
	}
	protected override object BuildNullStatement(IEnumerable<ParseItem> c) {
		return null;
	}
	protected override object BuildPassthroughStatement(IEnumerable<ParseItem> c) {
		return c.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildEmptyParameters(IEnumerable<ParseItem> c) {
		return new ExpressionList();
	}
	/// <summary>
	/// The target is read once to test its type and read again to cast it. A Clause gets the notice
	/// attached and is wrapped in a JoinTypeNode; any other target becomes a Lookup, which needs
	/// the target to be a ScriptNode or the cast throws.
	/// </summary>
	protected override object BuildAssignment(IEnumerable<ParseItem> c) {
		TextNotice notice;
		object target = RuntimeHelpers.GetObjectValue(c.ElementAtOrDefault(0).GetNode());
		notice = (TextNotice)c.ElementAtOrDefault(1).GetNode();
		if (target is Clause) {
			var clause = (Clause)c.ElementAtOrDefault(0).GetNode();
			clause.SetNotice(notice);
			return new JoinTypeNode(clause);
		}
		return new Lookup((Sydadex.Sql.ScriptNode)target, notice);
	}
	/// <summary>
	/// When the wrapper at index 2 is null, a plain Clause is built from the identifier and the
	/// parameters; otherwise an Alias with a fixed message text is built and the parameters at
	/// index 1 are not used.
	/// </summary>
	protected override object BuildKeyedClause(IEnumerable<ParseItem> c) {
		var s = (ScriptWrapper)c.ElementAtOrDefault(2).GetNode();
		if (s == null) {
			return new Clause((TableIdentifier)c.ElementAtOrDefault(0).GetNode(), (ExpressionList)c.ElementAtOrDefault(1).GetNode());
		}
		return new Alias(Messages.GetString(-594369266), (TableIdentifier)c.ElementAtOrDefault(0).GetNode(), null, s);
	}
	protected override object PassthroughFirst(IEnumerable<ParseItem> c) {
		return c.ElementAtOrDefault(0).GetNode();
	}
	protected override object PassthroughSecond(IEnumerable<ParseItem> c) {
		return c.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildClause(IEnumerable<ParseItem> c) {
		return new Clause((TableIdentifier)c.ElementAtOrDefault(0).GetNode(), (ExpressionList)c.ElementAtOrDefault(1).GetNode(), (TextNotice)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildBlock(IEnumerable<ParseItem> c) {
		return new Block((JoinTypeNode)c.ElementAtOrDefault(0).GetNode());
	}
	protected override object BuildStatementList(IEnumerable<ParseItem> c) {
		return Sydadex.Sql.ScriptNodeList<JoinTypeNode>.Make(c);
	}
	/// <summary>
	/// The join mode comes back as an enum value boxed from BuildFullJoin and its siblings and is
	/// converted through an integer; index 2 is skipped as a separator.
	/// </summary>
	protected override object BuildMerge(IEnumerable<ParseItem> c) {
		return new Merge((JoinMode)Conversions.ToInteger(c.ElementAtOrDefault(0).GetNode()), Conversions.ToString(c.ElementAtOrDefault(1).GetNode()), (JoinTypeNode)c.ElementAtOrDefault(3).GetNode(), (ValuesNode)c.ElementAtOrDefault(4).GetNode());
	}
	protected override object BuildValueList(IEnumerable<ParseItem> c) {
		return new ValuesNode((CompositePredicate)c.ElementAtOrDefault(1).GetNode());
	}
	protected override object BuildValueListFromSource(IEnumerable<ParseItem> c) {
		return new ValuesNode((ColumnConstraint)c.ElementAtOrDefault(1).GetNode());
	}
	protected override object BuildMergeWithoutFlag(IEnumerable<ParseItem> c) {
		return new Merge((JoinTypeNode)c.ElementAtOrDefault(2).GetNode(), false);
	}
	protected override object BuildMergeWithFlag(IEnumerable<ParseItem> c) {
		return new Merge((JoinTypeNode)c.ElementAtOrDefault(2).GetNode(), true);
	}
	/// <summary>
	/// Attaches the Merge at index 0 to the collection already built at index 1, so options
	/// accumulate on one collection object.
	/// </summary>
	protected override object BuildOptions(IEnumerable<ParseItem> c) {
		var s = (ChildNodeCollection)c.ElementAtOrDefault(1).GetNode();
		s.SetHolding((Merge)c.ElementAtOrDefault(0).GetNode());
		return s;
	}
	protected override object BuildOptionsFrom(IEnumerable<ParseItem> c) {
		return new ChildNodeCollection((Merge)c.ElementAtOrDefault(0).GetNode());
	}
	protected override object BuildFullJoin(IEnumerable<ParseItem> c) {
		return JoinMode.FullJoin;
	}
	protected override object BuildInnerJoin(IEnumerable<ParseItem> c) {
		return JoinMode.InnerJoin;
	}
	protected override object BuildLeftJoin(IEnumerable<ParseItem> c) {
		return JoinMode.LeftJoin;
	}
	protected override object BuildRightJoin(IEnumerable<ParseItem> c) {
		return JoinMode.RightJoin;
	}
	protected override object BuildNullJoin(IEnumerable<ParseItem> c) {
		return null;
	}
	/// <summary>
	/// The three join forms differ only in JoinKind; the predicate is always at index 2.
	/// </summary>
	protected override object BuildJoinFirst(IEnumerable<ParseItem> c) {
		return new Clause2(JoinKind.First, (CompositePredicate)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildJoinSecond(IEnumerable<ParseItem> c) {
		return new Clause2(JoinKind.Last, (CompositePredicate)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildJoinDefault(IEnumerable<ParseItem> c) {
		return new Clause2(JoinKind.Rest, (CompositePredicate)c.ElementAtOrDefault(2).GetNode());
	}
	/// <summary>
	/// The keyed column form has a leading key marker, which shifts expression, name and metadata
	/// one place right compared with BuildColumn.
	/// </summary>
	protected override object BuildColumnWithKey(IEnumerable<ParseItem> c) {
		return new Sydadex.Sql.Column((ColumnExpression)c.ElementAtOrDefault(1).GetNode(), (ColumnName)c.ElementAtOrDefault(2).GetNode(), ColumnKind.Key, (ColumnMetadata)c.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildColumn(IEnumerable<ParseItem> c) {
		return new Sydadex.Sql.Column((ColumnExpression)c.ElementAtOrDefault(0).GetNode(), (ColumnName)c.ElementAtOrDefault(1).GetNode(), ColumnKind.Plain, (ColumnMetadata)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildColumnRef2(IEnumerable<ParseItem> c) {
		var s = (ColumnExpression)c.ElementAtOrDefault(0).GetNode();
		return new ColumnRef(s, (ColumnName)c.ElementAtOrDefault(1).GetNode());
	}
	protected override object BuildNamedRef(IEnumerable<ParseItem> c) {
		var s = (Owner)c.ElementAtOrDefault(0).GetNode();
		return new ColumnRef(s, (ColumnExpression)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildRef(IEnumerable<ParseItem> c) {
		var s = (StatementBlock)c.ElementAtOrDefault(0).GetNode();
		return new ColumnRef(s);
	}
	protected override object BuildRefList(IEnumerable<ParseItem> c) {
		var s = (ColumnRef)c.ElementAtOrDefault(0).GetNode();
		return new RefList(s);
	}
	protected override object BuildRefs(IEnumerable<ParseItem> c) {
		return Sydadex.Sql.ScriptNodeList<ColumnRef>.Make(c);
	}
	protected override object BuildNamedColumn(IEnumerable<ParseItem> c) {
		var s = (Owner)c.ElementAtOrDefault(0).GetNode();
		return new Sydadex.Sql.Column(s, (ColumnExpression)c.ElementAtOrDefault(2).GetNode());
	}
	/// <summary>
	/// Throws NotSupportedException when this grammar form is matched, so matching it ends the
	/// build.
	/// </summary>
	protected override object BuildUnsupported(IEnumerable<ParseItem> c) {
		throw new NotSupportedException();
	}
	protected override object BuildNullRef(IEnumerable<ParseItem> c) {
		return null;
	}
	protected override object BuildSource2(IEnumerable<ParseItem> c) {
		return new TableListNode((SourceKind)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildSourceTerm(IEnumerable<ParseItem> c) {
		return new ColumnMapping((ColumnProjection)c.ElementAtOrDefault(0).GetNode(), (ColumnExpression)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildSourceWrapper(IEnumerable<ParseItem> c) {
		return new ColumnNode((ColumnMapping)c.ElementAtOrDefault(0).GetNode());
	}
	protected override object BuildSourceList2(IEnumerable<ParseItem> c) {
		return Sydadex.Sql.ScriptNodeList<ColumnMapping>.Make(c);
	}
	/// <summary>
	/// The four MergeOptions at indices 2 to 5 are passed by position, so their order in the
	/// grammar fixes which option slot each fills.
	/// </summary>
	protected override object BuildTableDefinition(IEnumerable<ParseItem> c) {
		return new QueryBlock((FilterNode)c.ElementAtOrDefault(0).GetNode(), (Grouping)c.ElementAtOrDefault(1).GetNode(), (MergeOptions)c.ElementAtOrDefault(2).GetNode(), (MergeOptions)c.ElementAtOrDefault(3).GetNode(), (MergeOptions)c.ElementAtOrDefault(4).GetNode(), (MergeOptions)c.ElementAtOrDefault(5).GetNode());
	}
	protected override object BuildNullTable(IEnumerable<ParseItem> c) {
		return null;
	}
	protected override object BuildGroupWithFlag(IEnumerable<ParseItem> c) {
		return new Grouping((CompositePredicate)c.ElementAtOrDefault(2).GetNode(), true);
	}
	protected override object BuildGroup(IEnumerable<ParseItem> c) {
		return new Grouping((CompositePredicate)c.ElementAtOrDefault(2).GetNode(), false);
	}
	protected override object BuildDeleteInsertMode(IEnumerable<ParseItem> c) {
		return WriteMode.DeleteInsert;
	}
	protected override object BuildInsertMode(IEnumerable<ParseItem> c) {
		return WriteMode.Insert;
	}
	protected override object BuildMergeMode(IEnumerable<ParseItem> c) {
		return WriteMode.Merge;
	}
	protected override object BuildMergeAllMode(IEnumerable<ParseItem> c) {
		return WriteMode.MergeAll;
	}
	protected override object BuildTruncateInsertMode(IEnumerable<ParseItem> c) {
		return WriteMode.TruncateInsert;
	}
	protected override object BuildUpdateMode(IEnumerable<ParseItem> c) {
		return WriteMode.Update;
	}
	protected override object BuildUpdateAllMode(IEnumerable<ParseItem> c) {
		return WriteMode.UpdateAll;
	}
	protected override object BuildUpdateHistoryMode(IEnumerable<ParseItem> c) {
		return WriteMode.UpdateHistory;
	}
	/// <summary>
	/// Returns an empty string, not a WriteMode. Any consumer that runs Conversions.ToInteger on
	/// this result would receive an empty string.
	/// </summary>
	protected override object BuildEmptyMode(IEnumerable<ParseItem> c) {
		return string.Empty;
	}
	protected override object BuildLookupText(IEnumerable<ParseItem> c) {
		return Messages.GetString(-594365370);
	}
	protected override object BuildTruncateInsertKind(IEnumerable<ParseItem> c) {
		return WriteMode.TruncateInsert;
	}
	protected override object BuildDeleteInsertKind(IEnumerable<ParseItem> c) {
		return WriteMode.DeleteInsert;
	}
	protected override object BuildUpdateHistoryKind(IEnumerable<ParseItem> c) {
		return WriteMode.UpdateHistory;
	}
	protected override object BuildMergeAllKind(IEnumerable<ParseItem> c) {
		return WriteMode.MergeAll;
	}
	protected override object BuildUpdateAllKind(IEnumerable<ParseItem> c) {
		return WriteMode.UpdateAll;
	}
	protected override object BuildEmptyOptions(IEnumerable<ParseItem> c) {
		return new MergeOptions(MergeKind.None);
	}
	protected override object BuildOptionsOne(IEnumerable<ParseItem> c) {
		return new MergeOptions(MergeKind.Insert);
	}
	protected override object BuildOptionsWithTargetKind(IEnumerable<ParseItem> c) {
		return new MergeOptions(MergeKind.Insert, (ColumnNode)c.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildOptionsWithSource(IEnumerable<ParseItem> c) {
		return new MergeOptions(MergeKind.None, (ColumnNode)c.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildOptionsTwo(IEnumerable<ParseItem> c) {
		return new MergeOptions(MergeKind.Update);
	}
	protected override object BuildOptionsTwoWithSource(IEnumerable<ParseItem> c) {
		return new MergeOptions(MergeKind.Update, (ColumnNode)c.ElementAtOrDefault(3).GetNode());
	}
	/// <summary>
	/// The path argument to the second SetUpdate call is read from index 1; the flagged variant
	/// sets the boolean first.
	/// </summary>
	protected override object BuildOptionsThree(IEnumerable<ParseItem> c) {
		var s = new MergeOptions(MergeKind.Composite);
		s.SetUpdate(true);
		s.SetUpdate((PathNode)c.ElementAtOrDefault(1).GetNode());
		return s;
	}
	/// <summary>
	/// Here the column node is at index 4 because the path occupies index 1 ahead of it.
	/// </summary>
	protected override object BuildOptionsThreeWithSource(IEnumerable<ParseItem> c) {
		var s = new MergeOptions(MergeKind.Composite, (ColumnNode)c.ElementAtOrDefault(4).GetNode());
		s.SetUpdate((PathNode)c.ElementAtOrDefault(1).GetNode());
		return s;
	}
	/// <summary>
	/// Unlike the variants above, no path is set; only the update flag is cleared.
	/// </summary>
	protected override object BuildOptionsThreeFalse(IEnumerable<ParseItem> c) {
		var s = new MergeOptions(MergeKind.Composite);
		s.SetUpdate(false);
		return s;
	}
	protected override object BuildEmptyTable(IEnumerable<ParseItem> c) {
		return new FilterNode();
	}
	/// <summary>
	/// Index 4 is skipped as a separator; the write mode at index 0 is converted through an integer
	/// like the join modes.
	/// </summary>
	protected override object BuildTableStatement(IEnumerable<ParseItem> c) {
		return new DmlStatementSequence((WriteMode)Conversions.ToInteger(c.ElementAtOrDefault(0).GetNode()), (TableIdentifier)c.ElementAtOrDefault(1).GetNode(), (ColumnSet)c.ElementAtOrDefault(2).GetNode(), (QueryBlock)c.ElementAtOrDefault(3).GetNode(), (TableReference2)c.ElementAtOrDefault(5).GetNode());
	}
	protected override object BuildEmptyNodes(IEnumerable<ParseItem> c) {
		return new ColumnSet();
	}
	protected override object BuildNodesFromSource(IEnumerable<ParseItem> c) {
		return new ColumnSet((ColumnConstraint)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildTableFromSource(IEnumerable<ParseItem> c) {
		return new FilterNode((CompositePredicate)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildIdentifier(IEnumerable<ParseItem> c) {
		return new TableIdentifier(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
	}
	protected override object BuildStrategyWrapper(IEnumerable<ParseItem> c) {
		return new StrategyWrapper((Sydadex.Sql.Strategy)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildStrategy(IEnumerable<ParseItem> c) {
		return new Sydadex.Sql.Strategy((Keyword)c.ElementAtOrDefault(0).GetNode(), (WriteMode)Conversions.ToInteger(c.ElementAtOrDefault(2).GetNode()), (QueryBlock)c.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildKeyword(IEnumerable<ParseItem> c) {
		return new Keyword(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
	}
	protected override object Passthrough2(IEnumerable<ParseItem> c) {
		return c.ElementAtOrDefault(0).GetNode();
	}
	protected override object PassthroughSecond2(IEnumerable<ParseItem> c) {
		return c.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildPairWithKind(IEnumerable<ParseItem> c) {
		return new Pair((CompositePredicate)c.ElementAtOrDefault(1).GetNode(), (Keyword)c.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildPair(IEnumerable<ParseItem> c) {
		return new Pair((Keyword)c.ElementAtOrDefault(1).GetNode());
	}
	protected override object BuildPairs(IEnumerable<ParseItem> c) {
		return Sydadex.Sql.ScriptNodeList<Pair>.Make(c);
	}
	protected override object BuildWrapper(IEnumerable<ParseItem> c) {
		return new Wrapper((Pair)c.ElementAtOrDefault(0).GetNode());
	}
	/// <summary>
	/// Items at indices 4 and 6 are separators; the tag is at 5 and the table reference at 7.
	/// </summary>
	protected override object BuildSourceWithJoins(IEnumerable<ParseItem> c) {
		return new ExecutionScope((TableIdentifier)c.ElementAtOrDefault(1).GetNode(), (ColumnSet)c.ElementAtOrDefault(2).GetNode(), (FilterNode)c.ElementAtOrDefault(3).GetNode(), (Tag)c.ElementAtOrDefault(5).GetNode(), (TableReference2)c.ElementAtOrDefault(7).GetNode());
	}
	/// <summary>
	/// The leading table at index 1 is wrapped as a TableReference2 with a false flag and passed
	/// into the scope, and every later index shifts two places compared with BuildSourceWithJoins.
	/// The scope flag is then set to true.
	/// </summary>
	protected override object BuildSourceWithModifier(IEnumerable<ParseItem> c) {
		TableReference2 reference;
		var table = (TableIdentifier)c.ElementAtOrDefault(1).GetNode();
		reference = new TableReference2(false, table);
		var s = new ExecutionScope((TableIdentifier)c.ElementAtOrDefault(3).GetNode(), (ColumnSet)c.ElementAtOrDefault(4).GetNode(), (FilterNode)c.ElementAtOrDefault(5).GetNode(), (Tag)c.ElementAtOrDefault(7).GetNode(), reference);
		s.SetFlag(true);
		return s;
	}
	/// <summary>
	/// The join type is at index 1 but the condition at index 3 is passed before the clause at
	/// index 2.
	/// </summary>
	protected override object BuildJoin(IEnumerable<ParseItem> c) {
		return new Join((JoinType)Conversions.ToInteger(c.ElementAtOrDefault(1).GetNode()), (Condition)c.ElementAtOrDefault(3).GetNode(), (JoinClause2)c.ElementAtOrDefault(2).GetNode());
	}
	/// <summary>
	/// The boolean modifier at index 0 is converted with Conversions.ToBoolean, so it must be a
	/// value that converts, such as a Boolean or its text form.
	/// </summary>
	protected override object BuildModifier(IEnumerable<ParseItem> c) {
		var s = (TableIdentifier)c.ElementAtOrDefault(1).GetNode();
		return new TableReference2(Conversions.ToBoolean(c.ElementAtOrDefault(0).GetNode()), s);
	}
	/// <summary>
	/// The column at index 3 and the scope at index 5 skip separators at 2 and 4.
	/// </summary>
	protected override object BuildModifierWithSpec(IEnumerable<ParseItem> c) {
		ColumnRef2 column;
		var table = (TableIdentifier)c.ElementAtOrDefault(1).GetNode();
		column = (ColumnRef2)c.ElementAtOrDefault(3).GetNode();
		var scope = (SubqueryScope)c.ElementAtOrDefault(5).GetNode();
		return new TableReference2(Conversions.ToBoolean(c.ElementAtOrDefault(0).GetNode()), table, column, scope);
	}
	protected override object BuildModifierWithScope(IEnumerable<ParseItem> c) {
		var s = (AliasedSelect)c.ElementAtOrDefault(1).GetNode();
		return new TableReference2(Conversions.ToBoolean(c.ElementAtOrDefault(0).GetNode()), s);
	}
	protected override object BuildNullModifier(IEnumerable<ParseItem> c) {
		return null;
	}
	protected override object BuildNullTag(IEnumerable<ParseItem> c) {
		return null;
	}
	protected override object BuildDeclareTable(IEnumerable<ParseItem> c) {
		return new Sydadex.Sql.DeclareTableStm((TableIdentifier)c.ElementAtOrDefault(2).GetNode(), (TagHolder)c.ElementAtOrDefault(3).GetNode(), (TableReference2)c.ElementAtOrDefault(5).GetNode());
	}
	protected override object PassthroughSecondTwo(IEnumerable<ParseItem> c) {
		return c.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildEmptyGroup(IEnumerable<ParseItem> c) {
		return new ColumnSelection();
	}
	protected override object BuildGroupList(IEnumerable<ParseItem> c) {
		return Sydadex.Sql.ScriptNodeList<GroupEntry>.Make(c);
	}
	protected override object BuildGroupWrap(IEnumerable<ParseItem> c) {
		return new ColumnSelection((GroupEntry)c.ElementAtOrDefault(0).GetNode());
	}
	/// <summary>
	/// The boolean at index 0 is converted the same way as in the table reference modifiers; the
	/// select is at index 4.
	/// </summary>
	protected override object BuildGroupWithTag(IEnumerable<ParseItem> c) {
		var s = (TableIdentifier)c.ElementAtOrDefault(1).GetNode();
		return new GroupEntry(Conversions.ToBoolean(c.ElementAtOrDefault(0).GetNode()), s, (AliasedSelect)c.ElementAtOrDefault(4).GetNode());
	}
	protected override object BuildLookupTextOne(IEnumerable<ParseItem> c) {
		return Messages.GetString(-594365315);
	}
	protected override object BuildLookupTextTwo(IEnumerable<ParseItem> c) {
		return Messages.GetString(-594365333);
	}
	protected override object BuildEmptyString(IEnumerable<ParseItem> c) {
		return string.Empty;
	}
	protected override object BuildOwner(IEnumerable<ParseItem> c) {
		return new Owner(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
	}
	protected override object BuildCondition(IEnumerable<ParseItem> c) {
		return new SortCondition((SortClauseList)c.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildSourceWithOwner(IEnumerable<ParseItem> c) {
		return new ColumnSortItem((Owner)c.ElementAtOrDefault(0).GetNode(), (LimitClause)c.ElementAtOrDefault(1).GetNode());
	}
	/// <summary>
	/// Same as the form above with an extra column expression at index 3, after a separator.
	/// </summary>
	protected override object BuildSourceWithOwnerAndOrdinal(IEnumerable<ParseItem> c) {
		return new ColumnSortItem((Owner)c.ElementAtOrDefault(0).GetNode(), (LimitClause)c.ElementAtOrDefault(1).GetNode(), (ColumnExpression)c.ElementAtOrDefault(3).GetNode());
	}
}
