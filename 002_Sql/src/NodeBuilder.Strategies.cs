/*
 * Turns each grammar match of an SQL-like script into a tree node, reading already built child
 * nodes through GetNode and raw token text through Raw. Small methods return boxed enum values
 * (aggregate functions, join modes, write modes), strings or null, and larger methods read these
 * back from their child slots, unboxing enums with Conversions.ToInteger and casting them to the
 * enum type. List rules hand the whole match to ScriptNodeList.Make. A few methods change a child
 * node before wrapping it: SetHolding, SetNotice, SetUpdate or SetFlag.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

internal sealed partial class NodeBuilder : NodeVisitor {

	/// <summary>
	/// Each Build method maps one grammar match to a tree node; tokens hold the matched items in source
	/// order, and a method reads them by index, so each index must track its grammar rule.
	/// ElementAtOrDefault returns null past the end, so a shorter match fails on the GetNode or Raw
	/// call rather than on the index.
	/// </summary>
	protected override object BuildEmpty(IEnumerable<ParseItem> tokens) {
		// The match yields no node, so a parent that reads this slot through GetNode gets null,
		// and casting that null to a node type gives null rather than throwing.
		return null;
	}
	protected override object BuildQueryAppend(IEnumerable<ParseItem> tokens) {
		// The body at index 1 was already built for the rest of the list and is reused, so one
		// GroupBody object gathers every pair of the list.
		var body = (GroupBody)tokens.ElementAtOrDefault(1).GetNode();
		// The leading pair at index 0 is added to the existing body instead of a new body being
		// made; BuildQuery below creates the body from a single pair.
		body.AddPair((GroupPair)tokens.ElementAtOrDefault(0).GetNode());
		return body;
	}
	protected override object BuildQuery(IEnumerable<ParseItem> tokens) {
		return new GroupBody((GroupPair)tokens.ElementAtOrDefault(0).GetNode());
	}
	protected override object BuildPredicate2(IEnumerable<ParseItem> tokens) {
		// The predicate is at index 1 and the expression at index 3; the even slots between them
		// are not read.
		return new GroupPair((CompositePredicate)tokens.ElementAtOrDefault(1).GetNode(), (ColumnExpression)tokens.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildPredicateReversed(IEnumerable<ParseItem> tokens) {
		// Same two children as BuildPredicate2 but read from swapped slots, so both source orders
		// give a GroupPair with its arguments in the same order.
		return new GroupPair((CompositePredicate)tokens.ElementAtOrDefault(3).GetNode(), (ColumnExpression)tokens.ElementAtOrDefault(1).GetNode());
	}
	protected override object Unwrap(IEnumerable<ParseItem> tokens) {
		// Returns the inner child unchanged; the items around it produce no node of their own.
		return tokens.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildNothing(IEnumerable<ParseItem> tokens) {
		return null;
	}
	protected override object BuildTableSource(IEnumerable<ParseItem> tokens) {
		// The limit clause is read from index 4 and the expression from index 2; the constructor
		// takes them in the reverse of their source order.
		return new FormattedNode((LimitClause)tokens.ElementAtOrDefault(4).GetNode(), (ColumnExpression)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildAliasedTableSource(IEnumerable<ParseItem> tokens) {
		// Compared with BuildTableSource the limit and expression slots are swapped (2 and 4), and
		// a third argument takes the alias text at index 5 through Conversions.ToString.
		return new FormattedNode((LimitClause)tokens.ElementAtOrDefault(2).GetNode(), (ColumnExpression)tokens.ElementAtOrDefault(4).GetNode(), Conversions.ToString(tokens.ElementAtOrDefault(5).GetNode()));
	}
	protected override object ReadValue(IEnumerable<ParseItem> tokens) {
		// Returns the raw token text at index 1, not a built node.
		return tokens.ElementAtOrDefault(1).Raw;
	}
	protected override object Passthrough(IEnumerable<ParseItem> tokens) {
		return tokens.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildEmptyText(IEnumerable<ParseItem> tokens) {
		// Yields an empty string instead of null, so a consumer that converts this slot with
		// Conversions.ToString gets text of length zero.
		return string.Empty;
	}
	protected override object BuildNullNode(IEnumerable<ParseItem> tokens) {
		return null;
	}
	protected override object BuildCreateStatement(IEnumerable<ParseItem> tokens) {
		// The name at index 1 is a child node turned into a string; the column list and order-by
		// node follow at 2 and 3.
		return new CreateStatement(Conversions.ToString(tokens.ElementAtOrDefault(1).GetNode()), (ColumnList2)tokens.ElementAtOrDefault(2).GetNode(), (OrderBy)tokens.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildSelectionList(IEnumerable<ParseItem> tokens) {
		// The whole match is handed to ScriptNodeList.Make, which builds the list of Selection
		// nodes from the items.
		return Sydadex.Sql.ScriptNodeList<Selection>.Make(tokens);
	}
	protected override object BuildColumnList2(IEnumerable<ParseItem> tokens) {
		return new ColumnList2((Selection)tokens.ElementAtOrDefault(0).GetNode());
	}
	protected override object BuildEmptyColumnList(IEnumerable<ParseItem> tokens) {
		// Yields a ColumnList2 with no columns, not null.
		return new ColumnList2();
	}
	protected override object BuildSelection(IEnumerable<ParseItem> tokens) {
		var expression = (ColumnExpression)tokens.ElementAtOrDefault(0).GetNode();
		// Wraps the expression at index 0 as a plain selection.
		return new Selection(expression);
	}
	protected override object BuildDistinctSelection(IEnumerable<ParseItem> tokens) {
		// A distinct selection carries only the true flag and no expression.
		return new Selection(true);
	}
	protected override object BuildNullSelection(IEnumerable<ParseItem> tokens) {
		return null;
	}
	protected override object BuildOrderItem(IEnumerable<ParseItem> tokens) {
		return new OrderItem((ExpressionList)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildOrderBy(IEnumerable<ParseItem> tokens) {
		// The order item at index 0 and the wrapper at index 1 form the OrderBy; there is no
		// separator slot between them.
		return new OrderBy((OrderItem)tokens.ElementAtOrDefault(0).GetNode(), (ItemWrapper2)tokens.ElementAtOrDefault(1).GetNode());
	}
	protected override object BuildAvgIf(IEnumerable<ParseItem> tokens) {
		// Each of these six methods returns a boxed AggregateFunction value that the function-call
		// builders below unbox from slot 0.
		return AggregateFunction.AvgIf;
	}
	protected override object BuildCountIf(IEnumerable<ParseItem> tokens) {
		return AggregateFunction.CountIf;
	}
	protected override object BuildIif(IEnumerable<ParseItem> tokens) {
		return AggregateFunction.Iif;
	}
	protected override object BuildMaxIf(IEnumerable<ParseItem> tokens) {
		return AggregateFunction.MaxIf;
	}
	protected override object BuildMinIf(IEnumerable<ParseItem> tokens) {
		return AggregateFunction.MinIf;
	}
	protected override object BuildSumIf(IEnumerable<ParseItem> tokens) {
		return AggregateFunction.SumIf;
	}
	protected override object BuildFunctionCallWithArgs(IEnumerable<ParseItem> tokens) {
		// Three-argument call: function at 0, predicate at 2, expressions at 4 and 6; odd slots
		// hold separators and are skipped. The boxed enum from slot 0 is turned to an integer by
		// Conversions.ToInteger and cast back to AggregateFunction.
		return new FunctionCall2((AggregateFunction)Conversions.ToInteger(tokens.ElementAtOrDefault(0).GetNode()), (CompositePredicate)tokens.ElementAtOrDefault(2).GetNode(), (ColumnExpression)tokens.ElementAtOrDefault(4).GetNode(), (ColumnExpression)tokens.ElementAtOrDefault(6).GetNode());
	}
	protected override object BuildFunctionCall(IEnumerable<ParseItem> tokens) {
		// Two-argument form of the call above: same slots 0, 2 and 4, with no argument at 6.
		return new FunctionCall2((AggregateFunction)Conversions.ToInteger(tokens.ElementAtOrDefault(0).GetNode()), (CompositePredicate)tokens.ElementAtOrDefault(2).GetNode(), (ColumnExpression)tokens.ElementAtOrDefault(4).GetNode());
	}
	protected override object BuildSimpleFunctionCall(IEnumerable<ParseItem> tokens) {
		// One-argument form: only the function at 0 and the predicate at 2 are read.
		return new FunctionCall2((AggregateFunction)Conversions.ToInteger(tokens.ElementAtOrDefault(0).GetNode()), (CompositePredicate)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildVariable(IEnumerable<ParseItem> tokens) {
		// The database name comes from the raw token text at index 0, not from a built node.
		return new DatabaseName(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
	}
	protected override object BuildVariableStatement(IEnumerable<ParseItem> tokens) {
		var database = (DatabaseName)tokens.ElementAtOrDefault(2).GetNode();
		return new SelectJoins(database);
	}
	protected override object BuildStatementWithOptions(IEnumerable<ParseItem> tokens) {
		var joinType = (JoinTypeNode)tokens.ElementAtOrDefault(2).GetNode();
		var children = (ChildNodeCollection)tokens.ElementAtOrDefault(3).GetNode();
		// Marks the children as holding before they are wrapped; BuildStatement2 reads the same
		// two kinds of child one slot earlier and does not set this mark.
		children.SetHolding(true);
		return new SelectJoins(joinType, children);
	}
	protected override object BuildBlockStatement(IEnumerable<ParseItem> tokens) {
		var block = (Block)tokens.ElementAtOrDefault(1).GetNode();
		return new SelectJoins(block);
	}
	protected override object BuildStatement2(IEnumerable<ParseItem> tokens) {
		var joinType = (JoinTypeNode)tokens.ElementAtOrDefault(1).GetNode();
		var children = (ChildNodeCollection)tokens.ElementAtOrDefault(2).GetNode();
		return new SelectJoins(joinType, children);
	}
	protected override object BuildNullStatement(IEnumerable<ParseItem> tokens) {
		return null;
	}
	protected override object BuildPassthroughStatement(IEnumerable<ParseItem> tokens) {
		return tokens.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildEmptyParameters(IEnumerable<ParseItem> tokens) {
		return new ExpressionList();
	}
	protected override object BuildAssignment(IEnumerable<ParseItem> tokens) {
		TextNotice notice;
		// The target at index 0 can be a Clause or another script node, and the type test below
		// picks the result.
		object target = RuntimeHelpers.GetObjectValue(tokens.ElementAtOrDefault(0).GetNode());
		notice = (TextNotice)tokens.ElementAtOrDefault(1).GetNode();
		// A null target fails this test and reaches the Lookup branch as a null ScriptNode.
		if (target is Clause) {
			var clause = (Clause)tokens.ElementAtOrDefault(0).GetNode();
			// The notice is stored on the clause itself and the clause is then wrapped as a
			// JoinTypeNode, rather than being paired with the notice in a Lookup.
			clause.SetNotice(notice);
			return new JoinTypeNode(clause);
		}
		// Any target that is not a Clause is cast to ScriptNode; a target of another type makes
		// this cast throw InvalidCastException.
		return new Lookup((Sydadex.Sql.ScriptNode)target, notice);
	}
	protected override object BuildKeyedClause(IEnumerable<ParseItem> tokens) {
		var wrapper = (ScriptWrapper)tokens.ElementAtOrDefault(2).GetNode();
		// With no wrapper at index 2 the result is a plain Clause built from the identifier and
		// expression list.
		if (wrapper == null) {
			return new Clause((TableIdentifier)tokens.ElementAtOrDefault(0).GetNode(), (ExpressionList)tokens.ElementAtOrDefault(1).GetNode());
		}
		// With a wrapper the result is an Alias made from a fixed stored text, the identifier,
		// null and the wrapper; the expression list at index 1 is not used in this branch.
		return new Alias(Messages.GetString(-594369266), (TableIdentifier)tokens.ElementAtOrDefault(0).GetNode(), null, wrapper);
	}
	protected override object PassthroughFirst(IEnumerable<ParseItem> tokens) {
		return tokens.ElementAtOrDefault(0).GetNode();
	}
	protected override object PassthroughSecond(IEnumerable<ParseItem> tokens) {
		return tokens.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildClause(IEnumerable<ParseItem> tokens) {
		// Unlike BuildAssignment, the notice is taken directly from slot 2 and passed to the
		// constructor.
		return new Clause((TableIdentifier)tokens.ElementAtOrDefault(0).GetNode(), (ExpressionList)tokens.ElementAtOrDefault(1).GetNode(), (TextNotice)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildBlock(IEnumerable<ParseItem> tokens) {
		return new Block((JoinTypeNode)tokens.ElementAtOrDefault(0).GetNode());
	}
	protected override object BuildStatementList(IEnumerable<ParseItem> tokens) {
		// Builds the list of JoinTypeNode items from the whole match.
		return Sydadex.Sql.ScriptNodeList<JoinTypeNode>.Make(tokens);
	}
	protected override object BuildMerge(IEnumerable<ParseItem> tokens) {
		// Join mode at 0 is a boxed JoinMode unboxed through Conversions.ToInteger; the name at 1
		// is converted to text; slot 2 is skipped; the node and values come from 3 and 4.
		return new Merge((JoinMode)Conversions.ToInteger(tokens.ElementAtOrDefault(0).GetNode()), Conversions.ToString(tokens.ElementAtOrDefault(1).GetNode()), (JoinTypeNode)tokens.ElementAtOrDefault(3).GetNode(), (ValuesNode)tokens.ElementAtOrDefault(4).GetNode());
	}
	protected override object BuildValueList(IEnumerable<ParseItem> tokens) {
		return new ValuesNode((CompositePredicate)tokens.ElementAtOrDefault(1).GetNode());
	}
	protected override object BuildValueListFromSource(IEnumerable<ParseItem> tokens) {
		// Same slot as BuildValueList but the child is a ColumnConstraint, so the ValuesNode is
		// built from a source instead of a predicate.
		return new ValuesNode((ColumnConstraint)tokens.ElementAtOrDefault(1).GetNode());
	}
	protected override object BuildMergeWithoutFlag(IEnumerable<ParseItem> tokens) {
		return new Merge((JoinTypeNode)tokens.ElementAtOrDefault(2).GetNode(), false);
	}
	protected override object BuildMergeWithFlag(IEnumerable<ParseItem> tokens) {
		// Identical to BuildMergeWithoutFlag except that the flag passed is true.
		return new Merge((JoinTypeNode)tokens.ElementAtOrDefault(2).GetNode(), true);
	}
	protected override object BuildOptions(IEnumerable<ParseItem> tokens) {
		// The collection at index 1 was built for the rest of the list and is reused, as in
		// BuildQueryAppend.
		var collection = (ChildNodeCollection)tokens.ElementAtOrDefault(1).GetNode();
		// The merge at index 0 is registered on the existing collection through the SetHolding
		// overload that takes a Merge; BuildOptionsFrom creates the collection from a single
		// merge.
		collection.SetHolding((Merge)tokens.ElementAtOrDefault(0).GetNode());
		return collection;
	}
	protected override object BuildOptionsFrom(IEnumerable<ParseItem> tokens) {
		return new ChildNodeCollection((Merge)tokens.ElementAtOrDefault(0).GetNode());
	}
	protected override object BuildFullJoin(IEnumerable<ParseItem> tokens) {
		// These four methods return boxed JoinMode values that BuildMerge unboxes from its slot 0.
		return JoinMode.FullJoin;
	}
	protected override object BuildInnerJoin(IEnumerable<ParseItem> tokens) {
		return JoinMode.InnerJoin;
	}
	protected override object BuildLeftJoin(IEnumerable<ParseItem> tokens) {
		return JoinMode.LeftJoin;
	}
	protected override object BuildRightJoin(IEnumerable<ParseItem> tokens) {
		return JoinMode.RightJoin;
	}
	protected override object BuildNullJoin(IEnumerable<ParseItem> tokens) {
		return null;
	}
	protected override object BuildJoinFirst(IEnumerable<ParseItem> tokens) {
		// The three join builders differ only in the JoinKind passed (First, Last, Rest); each
		// reads its predicate from index 2.
		return new Clause2(JoinKind.First, (CompositePredicate)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildJoinSecond(IEnumerable<ParseItem> tokens) {
		return new Clause2(JoinKind.Last, (CompositePredicate)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildJoinDefault(IEnumerable<ParseItem> tokens) {
		return new Clause2(JoinKind.Rest, (CompositePredicate)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildColumnWithKey(IEnumerable<ParseItem> tokens) {
		// The keyed form has an extra leading item, so expression, name and metadata sit at 1, 2
		// and 3 instead of 0, 1 and 2 as in BuildColumn, and the kind is Key rather than Plain.
		return new Sydadex.Sql.Column((ColumnExpression)tokens.ElementAtOrDefault(1).GetNode(), (ColumnName)tokens.ElementAtOrDefault(2).GetNode(), ColumnKind.Key, (ColumnMetadata)tokens.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildColumn(IEnumerable<ParseItem> tokens) {
		return new Sydadex.Sql.Column((ColumnExpression)tokens.ElementAtOrDefault(0).GetNode(), (ColumnName)tokens.ElementAtOrDefault(1).GetNode(), ColumnKind.Plain, (ColumnMetadata)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildColumnRef2(IEnumerable<ParseItem> tokens) {
		var expression = (ColumnExpression)tokens.ElementAtOrDefault(0).GetNode();
		return new ColumnRef(expression, (ColumnName)tokens.ElementAtOrDefault(1).GetNode());
	}
	protected override object BuildNamedRef(IEnumerable<ParseItem> tokens) {
		var owner = (Owner)tokens.ElementAtOrDefault(0).GetNode();
		// The owner is at index 0 and the expression at index 2; slot 1 is not read.
		return new ColumnRef(owner, (ColumnExpression)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildRef(IEnumerable<ParseItem> tokens) {
		var block = (StatementBlock)tokens.ElementAtOrDefault(0).GetNode();
		return new ColumnRef(block);
	}
	protected override object BuildRefList(IEnumerable<ParseItem> tokens) {
		var reference = (ColumnRef)tokens.ElementAtOrDefault(0).GetNode();
		return new RefList(reference);
	}
	protected override object BuildRefs(IEnumerable<ParseItem> tokens) {
		// Builds the list of ColumnRef items from the whole match.
		return Sydadex.Sql.ScriptNodeList<ColumnRef>.Make(tokens);
	}
	protected override object BuildNamedColumn(IEnumerable<ParseItem> tokens) {
		var owner = (Owner)tokens.ElementAtOrDefault(0).GetNode();
		// Same slot layout as BuildNamedRef, but the result is a Column instead of a ColumnRef.
		return new Sydadex.Sql.Column(owner, (ColumnExpression)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildUnsupported(IEnumerable<ParseItem> tokens) {
		// Any match of this rule throws NotSupportedException, so building stops there instead of
		// yielding a node.
		throw new NotSupportedException();
	}
	protected override object BuildNullRef(IEnumerable<ParseItem> tokens) {
		return null;
	}
	protected override object BuildSource2(IEnumerable<ParseItem> tokens) {
		// The source kind is read from index 2 and is the only child used.
		return new TableListNode((SourceKind)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildSourceTerm(IEnumerable<ParseItem> tokens) {
		// The projection at index 0 is mapped to the expression at index 2.
		return new ColumnMapping((ColumnProjection)tokens.ElementAtOrDefault(0).GetNode(), (ColumnExpression)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildSourceWrapper(IEnumerable<ParseItem> tokens) {
		return new ColumnNode((ColumnMapping)tokens.ElementAtOrDefault(0).GetNode());
	}
	protected override object BuildSourceList2(IEnumerable<ParseItem> tokens) {
		// Builds the list of ColumnMapping items from the whole match.
		return Sydadex.Sql.ScriptNodeList<ColumnMapping>.Make(tokens);
	}
	protected override object BuildTableDefinition(IEnumerable<ParseItem> tokens) {
		// Six consecutive children: filter at 0, grouping at 1, then four MergeOptions at 2 to 5;
		// the four options share one type, so swapping their slots compiles but mixes up the
		// constructor arguments.
		return new QueryBlock((FilterNode)tokens.ElementAtOrDefault(0).GetNode(), (Grouping)tokens.ElementAtOrDefault(1).GetNode(), (MergeOptions)tokens.ElementAtOrDefault(2).GetNode(), (MergeOptions)tokens.ElementAtOrDefault(3).GetNode(), (MergeOptions)tokens.ElementAtOrDefault(4).GetNode(), (MergeOptions)tokens.ElementAtOrDefault(5).GetNode());
	}
	protected override object BuildNullTable(IEnumerable<ParseItem> tokens) {
		return null;
	}
	protected override object BuildGroupWithFlag(IEnumerable<ParseItem> tokens) {
		// The two grouping builders read the predicate from index 2 and differ only in the flag.
		return new Grouping((CompositePredicate)tokens.ElementAtOrDefault(2).GetNode(), true);
	}
	protected override object BuildGroup(IEnumerable<ParseItem> tokens) {
		return new Grouping((CompositePredicate)tokens.ElementAtOrDefault(2).GetNode(), false);
	}
	protected override object BuildDeleteInsertMode(IEnumerable<ParseItem> tokens) {
		// These mode methods return boxed WriteMode values that BuildTableStatement and
		// BuildStrategy unbox through Conversions.ToInteger.
		return WriteMode.DeleteInsert;
	}
	protected override object BuildInsertMode(IEnumerable<ParseItem> tokens) {
		return WriteMode.Insert;
	}
	protected override object BuildMergeMode(IEnumerable<ParseItem> tokens) {
		return WriteMode.Merge;
	}
	protected override object BuildMergeAllMode(IEnumerable<ParseItem> tokens) {
		return WriteMode.MergeAll;
	}
	protected override object BuildTruncateInsertMode(IEnumerable<ParseItem> tokens) {
		return WriteMode.TruncateInsert;
	}
	protected override object BuildUpdateMode(IEnumerable<ParseItem> tokens) {
		return WriteMode.Update;
	}
	protected override object BuildUpdateAllMode(IEnumerable<ParseItem> tokens) {
		return WriteMode.UpdateAll;
	}
	protected override object BuildUpdateHistoryMode(IEnumerable<ParseItem> tokens) {
		return WriteMode.UpdateHistory;
	}
	protected override object BuildEmptyMode(IEnumerable<ParseItem> tokens) {
		// Yields an empty string for this slot rather than a WriteMode value.
		return string.Empty;
	}
	protected override object BuildLookupText(IEnumerable<ParseItem> tokens) {
		// Returns a stored text looked up by a fixed key; the items of the match are not read.
		return Messages.GetString(-594365370);
	}
	protected override object BuildTruncateInsertKind(IEnumerable<ParseItem> tokens) {
		// The kind methods return the same WriteMode values as the matching mode methods above, so
		// both grammar paths give equal results.
		return WriteMode.TruncateInsert;
	}
	protected override object BuildDeleteInsertKind(IEnumerable<ParseItem> tokens) {
		return WriteMode.DeleteInsert;
	}
	protected override object BuildUpdateHistoryKind(IEnumerable<ParseItem> tokens) {
		return WriteMode.UpdateHistory;
	}
	protected override object BuildMergeAllKind(IEnumerable<ParseItem> tokens) {
		return WriteMode.MergeAll;
	}
	protected override object BuildUpdateAllKind(IEnumerable<ParseItem> tokens) {
		return WriteMode.UpdateAll;
	}
	protected override object BuildEmptyOptions(IEnumerable<ParseItem> tokens) {
		// Each options builder passes its own MergeKind; the forms with a source take the
		// ColumnNode at index 3.
		return new MergeOptions(MergeKind.None);
	}
	protected override object BuildOptionsOne(IEnumerable<ParseItem> tokens) {
		return new MergeOptions(MergeKind.Insert);
	}
	protected override object BuildOptionsWithTargetKind(IEnumerable<ParseItem> tokens) {
		return new MergeOptions(MergeKind.Insert, (ColumnNode)tokens.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildOptionsWithSource(IEnumerable<ParseItem> tokens) {
		return new MergeOptions(MergeKind.None, (ColumnNode)tokens.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildOptionsTwo(IEnumerable<ParseItem> tokens) {
		return new MergeOptions(MergeKind.Update);
	}
	protected override object BuildOptionsTwoWithSource(IEnumerable<ParseItem> tokens) {
		return new MergeOptions(MergeKind.Update, (ColumnNode)tokens.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildOptionsThree(IEnumerable<ParseItem> tokens) {
		// The composite form sets the update flag to true and then passes the path at index 1 to
		// the SetUpdate overload that takes a PathNode.
		var options = new MergeOptions(MergeKind.Composite);
		options.SetUpdate(true);
		options.SetUpdate((PathNode)tokens.ElementAtOrDefault(1).GetNode());
		return options;
	}
	protected override object BuildOptionsThreeWithSource(IEnumerable<ParseItem> tokens) {
		// The path occupies index 1, so the source is at index 4 rather than 3; this form does not
		// call SetUpdate(true) first.
		var options = new MergeOptions(MergeKind.Composite, (ColumnNode)tokens.ElementAtOrDefault(4).GetNode());
		options.SetUpdate((PathNode)tokens.ElementAtOrDefault(1).GetNode());
		return options;
	}
	protected override object BuildOptionsThreeFalse(IEnumerable<ParseItem> tokens) {
		var options = new MergeOptions(MergeKind.Composite);
		// The composite form without a path sets the update flag to false and sets no path.
		options.SetUpdate(false);
		return options;
	}
	protected override object BuildEmptyTable(IEnumerable<ParseItem> tokens) {
		// Yields a FilterNode with no predicate, not null.
		return new FilterNode();
	}
	protected override object BuildTableStatement(IEnumerable<ParseItem> tokens) {
		// Mode at 0 is unboxed from WriteMode; table, column set and query block come from 1, 2
		// and 3; slot 4 is skipped and the reference is at 5.
		return new DmlStatementSequence((WriteMode)Conversions.ToInteger(tokens.ElementAtOrDefault(0).GetNode()), (TableIdentifier)tokens.ElementAtOrDefault(1).GetNode(), (ColumnSet)tokens.ElementAtOrDefault(2).GetNode(), (QueryBlock)tokens.ElementAtOrDefault(3).GetNode(), (TableReference2)tokens.ElementAtOrDefault(5).GetNode());
	}
	protected override object BuildEmptyNodes(IEnumerable<ParseItem> tokens) {
		// Yields an empty ColumnSet, not null.
		return new ColumnSet();
	}
	protected override object BuildNodesFromSource(IEnumerable<ParseItem> tokens) {
		// The constraint is read from index 2 and used to fill the ColumnSet.
		return new ColumnSet((ColumnConstraint)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildTableFromSource(IEnumerable<ParseItem> tokens) {
		// The predicate is read from index 2 and used to build the FilterNode.
		return new FilterNode((CompositePredicate)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildIdentifier(IEnumerable<ParseItem> tokens) {
		// The identifier text comes from the raw token at index 0, not from a built node.
		return new TableIdentifier(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
	}
	protected override object BuildStrategyWrapper(IEnumerable<ParseItem> tokens) {
		return new StrategyWrapper((Sydadex.Sql.Strategy)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildStrategy(IEnumerable<ParseItem> tokens) {
		// Keyword at 0, write mode at 2 unboxed through Conversions.ToInteger, query block at 3;
		// slot 1 is skipped.
		return new Sydadex.Sql.Strategy((Keyword)tokens.ElementAtOrDefault(0).GetNode(), (WriteMode)Conversions.ToInteger(tokens.ElementAtOrDefault(2).GetNode()), (QueryBlock)tokens.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildKeyword(IEnumerable<ParseItem> tokens) {
		// The keyword text comes from the raw token at index 0, not from a built node.
		return new Keyword(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
	}
	protected override object Passthrough2(IEnumerable<ParseItem> tokens) {
		return tokens.ElementAtOrDefault(0).GetNode();
	}
	protected override object PassthroughSecond2(IEnumerable<ParseItem> tokens) {
		return tokens.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildPairWithKind(IEnumerable<ParseItem> tokens) {
		// Predicate at 1 and keyword at 3; BuildPair takes only a keyword, at index 1.
		return new Pair((CompositePredicate)tokens.ElementAtOrDefault(1).GetNode(), (Keyword)tokens.ElementAtOrDefault(3).GetNode());
	}
	protected override object BuildPair(IEnumerable<ParseItem> tokens) {
		return new Pair((Keyword)tokens.ElementAtOrDefault(1).GetNode());
	}
	protected override object BuildPairs(IEnumerable<ParseItem> tokens) {
		// Builds the list of Pair items from the whole match.
		return Sydadex.Sql.ScriptNodeList<Pair>.Make(tokens);
	}
	protected override object BuildWrapper(IEnumerable<ParseItem> tokens) {
		return new Wrapper((Pair)tokens.ElementAtOrDefault(0).GetNode());
	}
	protected override object BuildSourceWithJoins(IEnumerable<ParseItem> tokens) {
		// Table at 1, column set at 2, filter at 3, tag at 5 and reference at 7; slots 0, 4 and 6
		// are not read.
		return new ExecutionScope((TableIdentifier)tokens.ElementAtOrDefault(1).GetNode(), (ColumnSet)tokens.ElementAtOrDefault(2).GetNode(), (FilterNode)tokens.ElementAtOrDefault(3).GetNode(), (Tag)tokens.ElementAtOrDefault(5).GetNode(), (TableReference2)tokens.ElementAtOrDefault(7).GetNode());
	}
	protected override object BuildSourceWithModifier(IEnumerable<ParseItem> tokens) {
		TableReference2 reference;
		var table = (TableIdentifier)tokens.ElementAtOrDefault(1).GetNode();
		// The leading table at index 1 becomes a reference whose boolean is false; this reference
		// takes the place of the one read from a slot in BuildSourceWithJoins.
		reference = new TableReference2(false, table);
		// The extra leading items shift every scope child by two slots: identifier 1→3, column set
		// 2→4, filter 3→5, tag 5→7.
		var scope = new ExecutionScope((TableIdentifier)tokens.ElementAtOrDefault(3).GetNode(), (ColumnSet)tokens.ElementAtOrDefault(4).GetNode(), (FilterNode)tokens.ElementAtOrDefault(5).GetNode(), (Tag)tokens.ElementAtOrDefault(7).GetNode(), reference);
		// Flags the scope so it is told apart from a scope built by BuildSourceWithJoins.
		scope.SetFlag(true);
		return scope;
	}
	protected override object BuildJoin(IEnumerable<ParseItem> tokens) {
		// Join type at 1 is unboxed through Conversions.ToInteger; the condition at 3 is passed
		// before the clause at 2, so argument order differs from slot order.
		return new Join((JoinType)Conversions.ToInteger(tokens.ElementAtOrDefault(1).GetNode()), (Condition)tokens.ElementAtOrDefault(3).GetNode(), (JoinClause2)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildModifier(IEnumerable<ParseItem> tokens) {
		var table = (TableIdentifier)tokens.ElementAtOrDefault(1).GetNode();
		// The boolean at index 0 is converted with Conversions.ToBoolean and the table comes from
		// index 1.
		return new TableReference2(Conversions.ToBoolean(tokens.ElementAtOrDefault(0).GetNode()), table);
	}
	protected override object BuildModifierWithSpec(IEnumerable<ParseItem> tokens) {
		ColumnRef2 column;
		var table = (TableIdentifier)tokens.ElementAtOrDefault(1).GetNode();
		column = (ColumnRef2)tokens.ElementAtOrDefault(3).GetNode();
		var scope = (SubqueryScope)tokens.ElementAtOrDefault(5).GetNode();
		// Same boolean and table as BuildModifier, plus the column at index 3 and the scope at
		// index 5; slots 2 and 4 are skipped.
		return new TableReference2(Conversions.ToBoolean(tokens.ElementAtOrDefault(0).GetNode()), table, column, scope);
	}
	protected override object BuildModifierWithScope(IEnumerable<ParseItem> tokens) {
		var select = (AliasedSelect)tokens.ElementAtOrDefault(1).GetNode();
		// In this form slot 1 holds an aliased select instead of a table identifier.
		return new TableReference2(Conversions.ToBoolean(tokens.ElementAtOrDefault(0).GetNode()), select);
	}
	protected override object BuildNullModifier(IEnumerable<ParseItem> tokens) {
		return null;
	}
	protected override object BuildNullTag(IEnumerable<ParseItem> tokens) {
		return null;
	}
	protected override object BuildDeclareTable(IEnumerable<ParseItem> tokens) {
		// Identifier at 2, tag holder at 3 and reference at 5; slots 0, 1 and 4 are not read.
		return new Sydadex.Sql.DeclareTableStm((TableIdentifier)tokens.ElementAtOrDefault(2).GetNode(), (TagHolder)tokens.ElementAtOrDefault(3).GetNode(), (TableReference2)tokens.ElementAtOrDefault(5).GetNode());
	}
	protected override object PassthroughSecondTwo(IEnumerable<ParseItem> tokens) {
		return tokens.ElementAtOrDefault(1).GetNode();
	}
	protected override object BuildEmptyGroup(IEnumerable<ParseItem> tokens) {
		// Yields an empty ColumnSelection, not null.
		return new ColumnSelection();
	}
	protected override object BuildGroupList(IEnumerable<ParseItem> tokens) {
		// Builds the list of GroupEntry items from the whole match.
		return Sydadex.Sql.ScriptNodeList<GroupEntry>.Make(tokens);
	}
	protected override object BuildGroupWrap(IEnumerable<ParseItem> tokens) {
		return new ColumnSelection((GroupEntry)tokens.ElementAtOrDefault(0).GetNode());
	}
	protected override object BuildGroupWithTag(IEnumerable<ParseItem> tokens) {
		var table = (TableIdentifier)tokens.ElementAtOrDefault(1).GetNode();
		// Boolean flag at 0, table at 1 and aliased select at 4; slots 2 and 3 are skipped.
		return new GroupEntry(Conversions.ToBoolean(tokens.ElementAtOrDefault(0).GetNode()), table, (AliasedSelect)tokens.ElementAtOrDefault(4).GetNode());
	}
	protected override object BuildLookupTextOne(IEnumerable<ParseItem> tokens) {
		// Returns a stored text looked up by a fixed key, as BuildLookupText does, with a
		// different key.
		return Messages.GetString(-594365315);
	}
	protected override object BuildLookupTextTwo(IEnumerable<ParseItem> tokens) {
		return Messages.GetString(-594365333);
	}
	protected override object BuildEmptyString(IEnumerable<ParseItem> tokens) {
		return string.Empty;
	}
	protected override object BuildOwner(IEnumerable<ParseItem> tokens) {
		// The owner name comes from the raw token at index 0, not from a built node.
		return new Owner(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
	}
	protected override object BuildCondition(IEnumerable<ParseItem> tokens) {
		// The sort clause list is read from index 2 and is the only child used.
		return new SortCondition((SortClauseList)tokens.ElementAtOrDefault(2).GetNode());
	}
	protected override object BuildSourceWithOwner(IEnumerable<ParseItem> tokens) {
		// Owner at 0 and limit clause at 1; BuildSourceWithOwnerAndOrdinal also reads an
		// expression at 3.
		return new ColumnSortItem((Owner)tokens.ElementAtOrDefault(0).GetNode(), (LimitClause)tokens.ElementAtOrDefault(1).GetNode());
	}
	protected override object BuildSourceWithOwnerAndOrdinal(IEnumerable<ParseItem> tokens) {
		return new ColumnSortItem((Owner)tokens.ElementAtOrDefault(0).GetNode(), (LimitClause)tokens.ElementAtOrDefault(1).GetNode(), (ColumnExpression)tokens.ElementAtOrDefault(3).GetNode());
	}
}
