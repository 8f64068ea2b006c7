/*
 * Turns each reduced grammar rule into a syntax-tree value. Every override receives the rule's
 * children in order as subvalues and picks the ones it needs by fixed position with
 * ElementAtOrDefault. It reads each child's built value with GetValue, or the raw token with Text,
 * casts it to the expected node type and returns a new node as object. The builders read exactly
 * the kinds of values the others return, so leaf helpers (strings, integers, booleans, CreateMode
 * values, null) feed list, clause and statement builders from the bottom up. Statement builders
 * reject a non-empty ColumnSelection at position 0, while item builders keep theirs with
 * SetSelection.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Microsoft.VisualBasic.CompilerServices;
using Sydadex.Sql;

internal sealed partial class NodeBuilder : NodeVisitor {
    /// <summary>
    /// Only the first child is read, cast to ColumnSortItem and wrapped in a one-element
    /// SortClauseList. Any further children are ignored here.
    /// </summary>
    protected override object BuildExpressionList(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new SortClauseList((ColumnSortItem)subvalues.ElementAtOrDefault(0).GetValue());
    }
    /// <summary>
    /// Hands the whole child sequence, not a single item, to
    /// ScriptNodeList&lt;ColumnSortItem&gt;.CreateInstance. The other Sequence builders below
    /// follow the same pattern for their own element types.
    /// </summary>
    protected override object BuildExpressionSequence(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return ScriptNodeList<ColumnSortItem>.CreateInstance(subvalues);
    }
    /// <summary>
    /// Reads positions 0 and 2 and skips position 1. The VariableAssignment it returns is the type
    /// that BuildFromClause and BuildWhereClause cast to.
    /// </summary>
    protected override object BuildTableRef(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new VariableAssignment((Owner)subvalues.ElementAtOrDefault(0).GetValue(), (ColumnExpression)subvalues.ElementAtOrDefault(2).GetValue());
    }
    /// <summary>
    /// Starts an AssignmentList from one VariableAssignment. BuildFromSequence passes the whole
    /// child set to the list factory instead.
    /// </summary>
    protected override object BuildFromClause(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new AssignmentList((VariableAssignment)subvalues.ElementAtOrDefault(0).GetValue());
    }
    protected override object BuildFromSequence(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return ScriptNodeList<VariableAssignment>.CreateInstance(subvalues);
    }
    /// <summary>
    /// Reads position 1, so the child at position 0 is skipped. Unlike BuildFromClause, it wraps a
    /// single assignment in a WhereNode rather than in a list.
    /// </summary>
    protected override object BuildWhereClause(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new WhereNode((VariableAssignment)subvalues.ElementAtOrDefault(1).GetValue());
    }
    /// <summary>
    /// The Owner comes from position 1 and the name text from position 2. Conversions.ToString
    /// turns a convertible value into text and leaves a null value as null.
    /// </summary>
    protected override object BuildAlias(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new AliasNode((Owner)subvalues.ElementAtOrDefault(1).GetValue(), Conversions.ToString(subvalues.ElementAtOrDefault(2).GetValue()));
    }
    /// <summary>
    /// Passes null where BuildJoinWithCondition passes the Owner read at position 1. Here the
    /// IdentifierNode and ProcedureNodeList sit at positions 1 and 2, while that builder reads them
    /// at 3 and 4.
    /// </summary>
    protected override object BuildJoin2(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new JoinNode2(null, (IdentifierNode)subvalues.ElementAtOrDefault(1).GetValue(), (ProcedureNodeList)subvalues.ElementAtOrDefault(2).GetValue());
    }
    /// <summary>
    /// Reads only position 2, which must hold the DmlStatementNode that BuildSourceNode builds. It
    /// wraps that node in a DmlSqlStatement.
    /// </summary>
    protected override object BuildOrderClause(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new DmlSqlStatement((DmlStatementNode)subvalues.ElementAtOrDefault(2).GetValue());
    }
    protected override object BuildJoinWithCondition(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new JoinNode2((Owner)subvalues.ElementAtOrDefault(1).GetValue(), (IdentifierNode)subvalues.ElementAtOrDefault(3).GetValue(), (ProcedureNodeList)subvalues.ElementAtOrDefault(4).GetValue());
    }
    /// <summary>
    /// Returns text looked up in Messages by a fixed key. GetKeywordB, C and D work the same way
    /// with their own keys.
    /// </summary>
    protected override object GetKeywordA(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return Messages.GetString(-594365030);
    }
    protected override object GetKeywordB(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return Messages.GetString(-594365039);
    }
    /// <summary>
    /// Starts a ProcedureNodeList from one PrefixedExpression. BuildEmptyValues returns an empty
    /// list, and both join builders cast their last read child to this list type.
    /// </summary>
    protected override object BuildInsertTarget(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new ProcedureNodeList((PrefixedExpression)subvalues.ElementAtOrDefault(0).GetValue());
    }
    protected override object BuildInsertTargetSequence(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return ScriptNodeList<PrefixedExpression>.CreateInstance(subvalues);
    }
    protected override object BuildEmptyValues(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new ProcedureNodeList();
    }
    /// <summary>
    /// The Owner argument is null here, while BuildInsertTargetAliased reads an Owner at position 0
    /// and moves the ColumnReference2 to position 2.
    /// </summary>
    protected override object BuildInsertTargetSimple(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new PrefixedExpression(null, (ColumnReference2)subvalues.ElementAtOrDefault(0).GetValue());
    }
    protected override object BuildInsertTargetAliased(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new PrefixedExpression((Owner)subvalues.ElementAtOrDefault(0).GetValue(), (ColumnReference2)subvalues.ElementAtOrDefault(2).GetValue());
    }
    protected override object BuildUpsert(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the Clause at position 2 and the SubqueryScope at position 3. Positions 0 and 1
        // are not read.
        return new UpsertNode((Clause)subvalues.ElementAtOrDefault(2).GetValue(), (SubqueryScope)subvalues.ElementAtOrDefault(3).GetValue());
    }
    protected override object BuildMergeOn(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // The node is built from positions 2, 4 and 5 first. The selection at position 0 is then
        // attached to the same instance.
        ConflictNode node = new ConflictNode((TableIdentifier)subvalues.ElementAtOrDefault(2).GetValue(), (ColumnNode)subvalues.ElementAtOrDefault(4).GetValue(), (SubqueryScope)subvalues.ElementAtOrDefault(5).GetValue());
        node.SetSelection((ColumnSelection)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
    protected override object BuildUpdateStatement(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Position 0 holds a ColumnSelection that an update statement must not carry.
        ColumnSelection selection = (ColumnSelection)subvalues.ElementAtOrDefault(0).GetValue();
        // Count enumerates the selection's items. A count of 1 or more throws a QueryException
        // with a message looked up by key, so only an empty selection gets past this check.
        if (selection.GetItems().Count<ScriptNode>() != 0)
        {
            throw new QueryException(Messages.GetString(-594365053));
        }
        // Builds the result in WriteMode.Update from positions 2, 3, 4 and 6. Positions 1 and 5
        // are never read.
        return new DmlStatementSequence(WriteMode.Update, (TableIdentifier)subvalues.ElementAtOrDefault(2).GetValue(), (ColumnSet)subvalues.ElementAtOrDefault(3).GetValue(), (QueryBlock)subvalues.ElementAtOrDefault(4).GetValue(), (TableReference2)subvalues.ElementAtOrDefault(6).GetValue());
    }
    protected override object BuildUpdateSetClause(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the table at 3, the ColumnConstraint at 5 and the StatementWrapperNode at 7. It
        // then keeps the position-0 selection on the node instead of rejecting it as the statement
        // builders do.
        UpdateSetNode node = new UpdateSetNode((TableIdentifier)subvalues.ElementAtOrDefault(3).GetValue(), (ColumnConstraint)subvalues.ElementAtOrDefault(5).GetValue(), (StatementWrapperNode)subvalues.ElementAtOrDefault(7).GetValue());
        node.SetSelection((ColumnSelection)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
    protected override object BuildInsertStatement(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        ColumnSelection selection = (ColumnSelection)subvalues.ElementAtOrDefault(0).GetValue();
        // Uses the same empty-selection rule as BuildUpdateStatement, with its own message key.
        if (selection.GetItems().Count<ScriptNode>() != 0)
        {
            throw new QueryException(Messages.GetString(-594364977));
        }
        // Every read position is one greater than in BuildUpdateStatement (3, 4, 5, 7 instead of
        // 2, 3, 4, 6). This rule therefore has one more leading child.
        return new DmlStatementSequence(WriteMode.Insert, (TableIdentifier)subvalues.ElementAtOrDefault(3).GetValue(), (ColumnSet)subvalues.ElementAtOrDefault(4).GetValue(), (QueryBlock)subvalues.ElementAtOrDefault(5).GetValue(), (TableReference2)subvalues.ElementAtOrDefault(7).GetValue());
    }
    protected override object BuildStatementFromFirst(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Wraps an AliasedSelect taken from position 0. The resulting StatementWrapperNode is what
        // BuildUpdateSetClause casts at position 7.
        AliasedSelect select = (AliasedSelect)subvalues.ElementAtOrDefault(0).GetValue();
        return new StatementWrapperNode(select);
    }
    protected override object BuildStatementFromSecond(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // The alternative wrapper reads an ExpressionList from position 2 instead, giving the same
        // StatementWrapperNode type.
        ExpressionList list = (ExpressionList)subvalues.ElementAtOrDefault(2).GetValue();
        return new StatementWrapperNode(list);
    }
    protected override object BuildFromItemWithAlias(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // The Clause is built from the table identifier alone.
        Clause clause = new Clause((TableIdentifier)subvalues.ElementAtOrDefault(2).GetValue());
        // Reads positions 4, 6, 7, 8 and 9. The ColumnDefNode, ConstraintNode and CheckNode come
        // from BuildColumnDef, BuildConstraint and BuildIndexDef, or are null from an optional
        // alternative.
        FromItemNode item = new FromItemNode(clause, (JoinTypeNode)subvalues.ElementAtOrDefault(4).GetValue(), (CompositePredicate)subvalues.ElementAtOrDefault(6).GetValue(), (ColumnDefNode)subvalues.ElementAtOrDefault(7).GetValue(), (ConstraintNode)subvalues.ElementAtOrDefault(8).GetValue(), (CheckNode)subvalues.ElementAtOrDefault(9).GetValue());
        item.SetSelection((ColumnSelection)subvalues.ElementAtOrDefault(0).GetValue());
        return item;
    }
    protected override object BuildFromItemNoAlias(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // This Clause gets null as its second argument and a TextNotice from position 4. Because
        // of those two extra children, every later read in the next line is two positions further
        // than in BuildFromItemWithAlias.
        Clause clause = new Clause((TableIdentifier)subvalues.ElementAtOrDefault(2).GetValue(), null, (TextNotice)subvalues.ElementAtOrDefault(4).GetValue());
        // Reads positions 6, 8, 9, 10 and 11, matching positions 4, 6, 7, 8 and 9 of the aliased
        // form.
        FromItemNode item = new FromItemNode(clause, (JoinTypeNode)subvalues.ElementAtOrDefault(6).GetValue(), (CompositePredicate)subvalues.ElementAtOrDefault(8).GetValue(), (ColumnDefNode)subvalues.ElementAtOrDefault(9).GetValue(), (ConstraintNode)subvalues.ElementAtOrDefault(10).GetValue(), (CheckNode)subvalues.ElementAtOrDefault(11).GetValue());
        item.SetSelection((ColumnSelection)subvalues.ElementAtOrDefault(0).GetValue());
        return item;
    }
    protected override object BuildMergeStatement(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        ColumnSelection selection = (ColumnSelection)subvalues.ElementAtOrDefault(0).GetValue();
        // Uses the same empty-selection rule as the update and insert builders, with a different
        // message key.
        if (selection.GetItems().Count<ScriptNode>() != 0)
        {
            throw new QueryException(Messages.GetString(-594365173));
        }
        // Reads the same positions as BuildUpdateStatement (2, 3, 4, 6) but tags the sequence with
        // WriteMode.Merge.
        return new DmlStatementSequence(WriteMode.Merge, (TableIdentifier)subvalues.ElementAtOrDefault(2).GetValue(), (ColumnSet)subvalues.ElementAtOrDefault(3).GetValue(), (QueryBlock)subvalues.ElementAtOrDefault(4).GetValue(), (TableReference2)subvalues.ElementAtOrDefault(6).GetValue());
    }
    protected override object BuildColumnDef(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the PathNode at 1 and the ColumnNode at 5. Positions 2 to 4 are not read.
        return new ColumnDefNode((PathNode)subvalues.ElementAtOrDefault(1).GetValue(), (ColumnNode)subvalues.ElementAtOrDefault(5).GetValue());
    }
    protected override object BuildConstraint(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the ColumnConstraint at 3 and the ExpressionList at 7.
        return new ConstraintNode((ColumnConstraint)subvalues.ElementAtOrDefault(3).GetValue(), (ExpressionList)subvalues.ElementAtOrDefault(7).GetValue());
    }
    protected override object BuildCheck(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Wraps the ColumnNode at position 2 in an EmptyNode. BuildIndexDef casts its position 3
        // to this type, and BuildEmptyNode supplies an EmptyNode with no argument.
        return new EmptyNode((ColumnNode)subvalues.ElementAtOrDefault(2).GetValue());
    }
    /// <summary>
    /// Returns null as this alternative's value, so a consuming builder gets null for that
    /// argument. ReturnNullB through ReturnNullJ behave the same way.
    /// </summary>
    protected override object ReturnNullA(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return null;
    }
    protected override object BuildPath(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // The PathNode built here is what BuildColumnDef and BuildIndexDef read at position 1.
        return new PathNode((CompositePredicate)subvalues.ElementAtOrDefault(1).GetValue());
    }
    protected override object ReturnNullB(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return null;
    }
    protected override object ReturnNullC(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return null;
    }
    protected override object BuildIndexDef(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Despite returning a CheckNode, this is the value the from-item builders read at their
        // last position (9 or 11).
        return new CheckNode((PathNode)subvalues.ElementAtOrDefault(1).GetValue(), (EmptyNode)subvalues.ElementAtOrDefault(3).GetValue());
    }
    protected override object ReturnNullD(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return null;
    }
    protected override object BuildEmptyNode(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new EmptyNode();
    }
    protected override object GetKeywordC(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Two more fixed-key lookups in Messages, like GetKeywordA and GetKeywordB.
        return Messages.GetString(-594365098);
    }
    protected override object GetKeywordD(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return Messages.GetString(-594365105);
    }
    protected override object GetEmptyText(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Returns a real empty string rather than null, so a later Conversions.ToString on it
        // gives an empty string.
        return string.Empty;
    }
    protected override object BuildColumnAssign(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // The two-argument form. BuildColumnAssignMulti adds a third ScriptNode read from position
        // 3.
        return new ColumnAssignNode((CompositePredicate)subvalues.ElementAtOrDefault(1).GetValue(), (ScriptNode)subvalues.ElementAtOrDefault(2).GetValue());
    }
    protected override object BuildColumnAssignMulti(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new ColumnAssignNode((CompositePredicate)subvalues.ElementAtOrDefault(1).GetValue(), (ScriptNode)subvalues.ElementAtOrDefault(2).GetValue(), (ScriptNode)subvalues.ElementAtOrDefault(3).GetValue());
    }
    protected override object ReturnNullE(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return null;
    }
    protected override object PassThroughSecond(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Returns the value at position 1 unchanged, so the parent sees the inner child's value
        // directly. PassThroughFirst2, PassThroughSecondAlt and PassThroughThird also read
        // position 1.
        return subvalues.ElementAtOrDefault(1).GetValue();
    }
    protected override object BuildValueAssign(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Same positions as BuildColumnAssign, but it produces a ValueAssignNode.
        return new ValueAssignNode((CompositePredicate)subvalues.ElementAtOrDefault(1).GetValue(), (ScriptNode)subvalues.ElementAtOrDefault(2).GetValue());
    }
    protected override object BuildReference(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Builds a ColumnConstraint from one ColumnProjection. BuildReferenceAlt has an identical
        // body, and the result is read by BuildUpdateSetClause and BuildConstraint.
        return new ColumnConstraint((ColumnProjection)subvalues.ElementAtOrDefault(0).GetValue());
    }
    protected override object BuildReferenceSequence(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return ScriptNodeList<ColumnProjection>.CreateInstance(subvalues);
    }
    protected override object BuildReferenceAlt(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new ColumnConstraint((ColumnProjection)subvalues.ElementAtOrDefault(0).GetValue());
    }
    protected override object PassThroughFirst2(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return subvalues.ElementAtOrDefault(1).GetValue();
    }
    protected override object BuildNameFromString(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the token's Text rather than GetValue, so the name is the source text of the first
        // child.
        string name = Conversions.ToString(subvalues.ElementAtOrDefault(0).Text);
        return new ColumnProjection(name);
    }
    protected override object BuildParenthesized(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        ColumnProjection projection = (ColumnProjection)subvalues.ElementAtOrDefault(1).GetValue();
        // Reads the projection at position 1. BuildParenthesizedAlt reads it at position 0; both
        // wrap it in a ColumnName.
        return new ColumnName(projection);
    }
    protected override object BuildParenthesizedAlt(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        ColumnProjection projection = (ColumnProjection)subvalues.ElementAtOrDefault(0).GetValue();
        return new ColumnName(projection);
    }
    protected override object ReturnNullF(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return null;
    }
    protected override object BuildSelectOptions(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Flags come from positions 1 and 2 through Conversions.ToBoolean. A boxed true from
        // ReturnTrue2 gives true, and a null child gives false.
        return new ColumnStatement((DmlStatementNode)subvalues.ElementAtOrDefault(4).GetValue(), Conversions.ToBoolean(subvalues.ElementAtOrDefault(1).GetValue()), Conversions.ToBoolean(subvalues.ElementAtOrDefault(2).GetValue()));
    }
    protected override object BuildGrouping(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the flag from position 2 and the IdentifierNode from position 3. BuildOrdering
        // uses the same layout with a KeywordNode.
        return new GroupingNode((IdentifierNode)subvalues.ElementAtOrDefault(3).GetValue(), Conversions.ToBoolean(subvalues.ElementAtOrDefault(2).GetValue()));
    }
    protected override object BuildOrdering(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new OrderingNode((KeywordNode)subvalues.ElementAtOrDefault(3).GetValue(), Conversions.ToBoolean(subvalues.ElementAtOrDefault(2).GetValue()));
    }
    protected override object BuildIdentifier2(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Like BuildNameFromString, this uses the first token's raw Text. BuildKeyword2 and
        // BuildTextNode do the same for their node types.
        return new IdentifierNode(Conversions.ToString(subvalues.ElementAtOrDefault(0).Text));
    }
    protected override object BuildKeyword2(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new KeywordNode(Conversions.ToString(subvalues.ElementAtOrDefault(0).Text));
    }
    protected override object ReturnNullG(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return null;
    }
    protected override object PassThroughSecondAlt(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return subvalues.ElementAtOrDefault(1).GetValue();
    }
    protected override object BuildSourceNode(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // The constructor takes arguments in a different order from the child positions: the
        // DMLStm at 4 comes before the GroupClause at 2. Position 3 is not read.
        return new DmlStatementNode((IdentifierNode)subvalues.ElementAtOrDefault(0).GetValue(), (FromSelectNode)subvalues.ElementAtOrDefault(1).GetValue(), (DMLStm)subvalues.ElementAtOrDefault(4).GetValue(), (GroupClause)subvalues.ElementAtOrDefault(2).GetValue());
    }
    protected override object PassThroughZeroA(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Returns the first child's value unchanged. PassThroughZeroB is identical.
        return subvalues.ElementAtOrDefault(0).GetValue();
    }
    protected override object PassThroughZeroB(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return subvalues.ElementAtOrDefault(0).GetValue();
    }
    protected override object BuildAliasedOption(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the flag at position 1 and the ColumnDefinitionNode at position 3, which
        // BuildColumnDefFull or BuildColumnDefShort produce.
        return new TableInfoStatement((ColumnDefinitionNode)subvalues.ElementAtOrDefault(3).GetValue(), Conversions.ToBoolean(subvalues.ElementAtOrDefault(1).GetValue()));
    }
    protected override object BuildColumnDefFull(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads positions 0, 2, 5 and 7 into the four-argument constructor.
        return new ColumnDefinitionNode((KeywordNode)subvalues.ElementAtOrDefault(0).GetValue(), (FromSelectNode)subvalues.ElementAtOrDefault(2).GetValue(), (LimitClause)subvalues.ElementAtOrDefault(5).GetValue(), (ScriptNode)subvalues.ElementAtOrDefault(7).GetValue());
    }
    protected override object BuildColumnDefShort(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Also reads position 7 but casts it to AliasedSelect, which selects the three-argument
        // constructor. Position 5 is skipped.
        return new ColumnDefinitionNode((KeywordNode)subvalues.ElementAtOrDefault(0).GetValue(), (FromSelectNode)subvalues.ElementAtOrDefault(2).GetValue(), (AliasedSelect)subvalues.ElementAtOrDefault(7).GetValue());
    }
    protected override object BuildSourceDefault(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Passes the same arguments BuildSource3 would if its positions 1 to 3 held null, since
        // Conversions.ToBoolean turns null into false.
        return new SourceNode((Owner)subvalues.ElementAtOrDefault(0).GetValue(), null, null, false);
    }
    protected override object BuildSource3(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Position 2 is the ExpressionWrapper that BuildSubqueryHolder builds, and position 3 is a
        // flag read with Conversions.ToBoolean.
        return new SourceNode((Owner)subvalues.ElementAtOrDefault(0).GetValue(), (LimitClause)subvalues.ElementAtOrDefault(1).GetValue(), (ExpressionWrapper)subvalues.ElementAtOrDefault(2).GetValue(), Conversions.ToBoolean(subvalues.ElementAtOrDefault(3).GetValue()));
    }
    protected override object BuildSubquery(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Starts a FromSelectNode with one SourceNode. BuildEmptySubquery uses the parameterless
        // form, and BuildSubquerySequence passes the whole child set to the list factory.
        return new FromSelectNode((SourceNode)subvalues.ElementAtOrDefault(0).GetValue());
    }
    protected override object BuildEmptySubquery(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new FromSelectNode();
    }
    protected override object BuildSubquerySequence(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return ScriptNodeList<SourceNode>.CreateInstance(subvalues);
    }
    protected override object BuildSubqueryDistinct(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Changes the node already built for position 2 and returns that same instance, not a
        // copy.
        FromSelectNode node = (FromSelectNode)subvalues.ElementAtOrDefault(2).GetValue();
        // Marks it as distinct. There is no path here that sets the flag back to false.
        node.SetDistinct(true);
        return node;
    }
    protected override object ReturnNullH(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return null;
    }
    protected override object BuildSubqueryHolder(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Wraps the ColumnExpression at position 1. BuildSource3 reads this ExpressionWrapper.
        return new ExpressionWrapper((ColumnExpression)subvalues.ElementAtOrDefault(1).GetValue());
    }
    protected override object BuildAtNode(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // BuildAtNull builds the same node type with null in place of this expression.
        return new SubqueryHolderNode((ColumnExpression)subvalues.ElementAtOrDefault(1).GetValue());
    }
    protected override object BuildAtNull(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new SubqueryHolderNode(null);
    }
    protected override object BuildSubqueryOption(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the flag at position 1 and the ColumnListItemNode at position 3.
        return new SchemaInfoStatement((ColumnListItemNode)subvalues.ElementAtOrDefault(3).GetValue(), Conversions.ToBoolean(subvalues.ElementAtOrDefault(1).GetValue()));
    }
    protected override object BuildColumnListItem(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the TextNode at 0 and the Condition at 2. Position 1 is not read.
        return new ColumnListItemNode((TextNode)subvalues.ElementAtOrDefault(0).GetValue(), (Condition)subvalues.ElementAtOrDefault(2).GetValue());
    }
    protected override object BuildTextNode(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new TextNode(Conversions.ToString(subvalues.ElementAtOrDefault(0).Text));
    }
    protected override object BuildDistinct(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // The flag at position 2 comes before the TextNode at position 3.
        return new DistinctNode((TextNode)subvalues.ElementAtOrDefault(3).GetValue(), Conversions.ToBoolean(subvalues.ElementAtOrDefault(2).GetValue()));
    }
    protected override object BuildSelectStatement(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // The SelectTargetNode comes from position 7, and the third constructor argument is left
        // null.
        TableMetadataStm statement = new TableMetadataStm((TableIdentifier)subvalues.ElementAtOrDefault(4).GetValue(), (SelectTargetNode)subvalues.ElementAtOrDefault(7).GetValue(), null);
        // Each SetOption call picks its overload by argument type: a bool from position 3, a
        // CreateMode from position 1 and a ScalarOptionNode from position 5.
        statement.SetOption(Conversions.ToBoolean(subvalues.ElementAtOrDefault(3).GetValue()));
        // A boxed CreateMode, as the GetCreateMode methods return, converts to its integer value
        // and back to the same member. A null child would become 0 cast to CreateMode.
        statement.SetOption((CreateMode)Conversions.ToInteger(subvalues.ElementAtOrDefault(1).GetValue()));
        statement.SetOption((ScalarOptionNode)subvalues.ElementAtOrDefault(5).GetValue());
        return statement;
    }
    protected override object ReturnNullI(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return null;
    }
    protected override object BuildScalar(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the JoinClause2 at position 1. The ValueExpression it builds is read by
        // BuildScalarOption at position 2 and by BuildListNodeE at position 0.
        JoinClause2 join = (JoinClause2)subvalues.ElementAtOrDefault(1).GetValue();
        return new ValueExpression(join);
    }
    protected override object ReturnNullJ(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return null;
    }
    protected override object BuildScalarOption(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new ScalarOptionNode((ValueExpression)subvalues.ElementAtOrDefault(2).GetValue());
    }
    protected override object BuildSelectStatementAlt(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Mirrors BuildSelectStatement but passes null for the SelectTargetNode and a SelectStm
        // from position 6. There is no ScalarOptionNode call here.
        TableMetadataStm statement = new TableMetadataStm((TableIdentifier)subvalues.ElementAtOrDefault(4).GetValue(), null, (SelectStm)subvalues.ElementAtOrDefault(6).GetValue());
        statement.SetOption(Conversions.ToBoolean(subvalues.ElementAtOrDefault(3).GetValue()));
        statement.SetOption((CreateMode)Conversions.ToInteger(subvalues.ElementAtOrDefault(1).GetValue()));
        return statement;
    }
    protected override object ReturnFalse2(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Boxed booleans that the Conversions.ToBoolean reads above turn back into false and true.
        return false;
    }
    protected override object ReturnTrue2(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return true;
    }
    protected override object GetCreateModeCreate(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // CreateMode values are returned boxed. BuildSelectStatement and BuildSelectStatementAlt
        // turn them back through Conversions.ToInteger.
        return CreateMode.Create;
    }
    protected override object GetCreateModeCreateOrAlter(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return CreateMode.CreateOrAlter;
    }
    protected override object GetCreateModeCreateOrReplace(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return CreateMode.CreateOrReplace;
    }
    protected override object BuildObjectNode(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Builds a SelectTargetNode from one ObjectNode. BuildObjectSequence passes the whole
        // child set instead.
        return new SelectTargetNode((ObjectNode)subvalues.ElementAtOrDefault(0).GetValue());
    }
    protected override object BuildObjectSequence(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return ScriptNodeList<ObjectNode>.CreateInstance(subvalues);
    }
    protected override object BuildObjectWithIndexDef(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // The ObjectNode starts empty, and SetContent fills it with a TableDescriptorNode.
        // BuildObjectWithKind uses the AliasedExpression overload instead.
        ObjectNode node = new ObjectNode();
        node.SetContent((TableDescriptorNode)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
    protected override object BuildObjectWithKind(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        ObjectNode node = new ObjectNode();
        node.SetContent((AliasedExpression)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
    protected override object BuildIndexDefNode(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // The IndexNode argument is null here. BuildIndexDefFull reads it from position 3 and
        // otherwise uses the same positions.
        return new TableDescriptorNode((ColumnProjection)subvalues.ElementAtOrDefault(0).GetValue(), (LimitClause)subvalues.ElementAtOrDefault(1).GetValue(), (Alias2)subvalues.ElementAtOrDefault(2).GetValue(), null);
    }
    protected override object BuildIndexDefFull(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new TableDescriptorNode((ColumnProjection)subvalues.ElementAtOrDefault(0).GetValue(), (LimitClause)subvalues.ElementAtOrDefault(1).GetValue(), (Alias2)subvalues.ElementAtOrDefault(2).GetValue(), (IndexNode)subvalues.ElementAtOrDefault(3).GetValue());
    }
    protected override object BuildCreateNode(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Passes null for the second argument. BuildCreateNodeAlias reads the CompositeNode at 2
        // and the AltNode at 1, so argument order differs from position order.
        return new AliasedExpression((CompositeNode)subvalues.ElementAtOrDefault(0).GetValue(), null);
    }
    protected override object BuildCreateNodeAlias(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new AliasedExpression((CompositeNode)subvalues.ElementAtOrDefault(2).GetValue(), (AltNode)subvalues.ElementAtOrDefault(1).GetValue());
    }
    protected override object BuildCreateOptions(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Only the header is set here. BuildCreateOptionsAlt sets only the footer, so each
        // CompositeNode built in this file carries one of the two.
        CompositeNode node = new CompositeNode();
        node.SetHeader((KeywordClause)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
    protected override object BuildCreateOptionsAlt(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        CompositeNode node = new CompositeNode();
        node.SetFooter((ScriptFooter)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
    protected override object BuildListNodeSequence(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return ScriptNodeList<ListNode>.CreateInstance(subvalues);
    }
    protected override object BuildIndexNode(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Wraps one ListNode. BuildListNodeSequence hands the whole child set to the list factory.
        return new IndexNode((ListNode)subvalues.ElementAtOrDefault(0).GetValue());
    }
    protected override object BuildListNodeA(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Each BuildListNode variant creates an empty ListNode and sets one item from position 0.
        // The SetItem overload is chosen by the cast type.
        ListNode node = new ListNode();
        node.SetItem((LiteralNode)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
    protected override object BuildListNodeB(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        ListNode node = new ListNode();
        node.SetItem((RangeNode2)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
    protected override object BuildListNodeC(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        ListNode node = new ListNode();
        node.SetItem((KeywordClause)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
    protected override object BuildListNodeD(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        ListNode node = new ListNode();
        node.SetItem((ScriptFooter)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
    protected override object BuildListNodeE(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        ListNode node = new ListNode();
        node.SetItem((ValueExpression)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
    protected override object BuildLiteralA(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // The literal and range builders take text from Messages by fixed key and read no
        // children.
        return new LiteralNode(Messages.GetString(-594368536));
    }
    protected override object BuildLiteralB(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new LiteralNode(Messages.GetString(-594362679));
    }
    protected override object BuildRangeA(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new RangeNode2(Messages.GetString(-594365116));
    }
    protected override object BuildRangeB(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return new RangeNode2(Messages.GetString(-594365079));
    }
    protected override object BuildRangeFull(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Uses the same key as BuildRangeB and adds two integers from positions 2 and 4. For
        // example, child values 1 and 8 give a range built with 1 and 8, and a null child gives 0.
        return new RangeNode2(Messages.GetString(-594365079), Conversions.ToInteger(subvalues.ElementAtOrDefault(2).GetValue()), Conversions.ToInteger(subvalues.ElementAtOrDefault(4).GetValue()));
    }
    protected override object ToIntValue(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Parses the first token's text with Conversions.ToInteger; for example, text "42" gives
        // 42.
        return Conversions.ToInteger(subvalues.ElementAtOrDefault(0).Text);
    }
    protected override object NegateIntValue(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the text at position 1 and negates it, so "7" gives -7. The checked context means
        // text "-2147483648", which parses to int.MinValue, throws OverflowException instead of
        // wrapping.
        return checked(-Conversions.ToInteger(subvalues.ElementAtOrDefault(1).Text));
    }
    protected override object ToIntPlain(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Reads the text at position 1 like NegateIntValue but keeps its sign.
        return Conversions.ToInteger(subvalues.ElementAtOrDefault(1).Text);
    }
    protected override object GetTextA(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // More fixed-key Messages lookups. GetEmptyTextAlt returns an empty string instead of a
        // lookup.
        return Messages.GetString(-594376040);
    }
    protected override object GetTextB(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return Messages.GetString(-594363224);
    }
    protected override object GetEmptyTextAlt(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return string.Empty;
    }
    protected override object GetTextC(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return Messages.GetString(-594376050);
    }
    protected override object GetTextD(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return Messages.GetString(-594376002);
    }
    protected override object BuildEmptyStatement(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        // Returns a bare EmptyStatementNode. BuildEmptyArgument creates the same type and then
        // attaches the EmptyArgumentNode from position 0.
        return new EmptyStatementNode();
    }
    protected override object PassThroughThird(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        return subvalues.ElementAtOrDefault(1).GetValue();
    }
    protected override object BuildEmptyArgument(global::System.Collections.Generic.IEnumerable<ParseItem> subvalues)
    {
        EmptyStatementNode node = new EmptyStatementNode();
        node.SetArgument((EmptyArgumentNode)subvalues.ElementAtOrDefault(0).GetValue());
        return node;
    }
}
