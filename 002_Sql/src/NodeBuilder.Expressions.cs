/*
 * Turns the children of a matched grammar rule into syntax-tree nodes for SQL expressions,
 * projections, row limits and groupings. Each override reads its children by position, taking
 * either a built subtree through GetValue or the raw lexeme through Token, casts it to the node
 * type that position must hold, and returns the new node as object. The parent rule's builder
 * later reads that object back through GetValue and casts it again, so the type each method
 * returns must match the cast its consumer applies, or an InvalidCastException is raised. Many
 * overrides share identical bodies, so one grammar shape can be reached through several rule
 * alternatives, and a change in how a node is built has to be repeated in every copy.
 */
using System;
using System.Collections.Generic;
using System.Collections;
using System.Linq;
using Sydadex.Sql;
#pragma warning disable 1591
internal sealed partial class NodeBuilder : NodeVisitor
{
	protected override object CreateScriptCommand(IEnumerable<ParseItem> children)
	{
		// Child 0 is converted with the Visual Basic runtime conversion, so a Boolean or a string
		// such as "True" is accepted; anything it cannot convert throws InvalidCastException.
		bool isnot=Microsoft.VisualBasic.CompilerServices.Conversions.ToBoolean(children.ElementAtOrDefault(0).GetValue());
		// The operator text comes from child 2's Token, the raw lexeme, not from GetValue, while
		// children 1 and 3 are built subtrees; the positions must stay in this order for the casts
		// to hold.
		return new FilterCondition(isnot, (ColumnExpression)children.ElementAtOrDefault(1).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(2).Token), (ScriptNode)children.ElementAtOrDefault(3).GetValue());
	}

	protected override object CreateScriptCommandWithFlag(IEnumerable<ParseItem> children)
	{
		// Delegates rather than duplicating, so this rule alternative and CreateScriptCommand
		// always build the same FilterCondition shape; editing that method changes both.
		return CreateScriptCommand(children);
	}

	protected override object CreateScriptCommandWithoutText(IEnumerable<ParseItem> children)
	{
		bool isnot=Microsoft.VisualBasic.CompilerServices.Conversions.ToBoolean(children.ElementAtOrDefault(0).GetValue());
		// Only children 0 and 1 are read: the condition carries empty operator text and a null
		// right-hand node, which is how it differs from the four-part form built by
		// CreateScriptCommand.
		return new FilterCondition(isnot, (ColumnExpression)children.ElementAtOrDefault(1).GetValue(), string.Empty, null);
	}

	protected override object CreateScriptCommandDefault(IEnumerable<ParseItem> children)
	{
		return CreateScriptCommandWithoutText(children);
	}

	protected override object CreateScriptNodeList(IEnumerable<ParseItem> children)
	{
		// The whole child sequence is handed to ScriptNodeList.Create instead of being unpacked
		// here, so how the children are collected is decided there, not in this builder.
		return ScriptNodeList<ColumnExpression>.Create(children);
	}

	protected override object CreateExpressionList(IEnumerable<ParseItem> children)
	{
		// The list is seeded from child 0 alone; no other child is read here.
		return new ExpressionList((ColumnExpression)children.ElementAtOrDefault(0).GetValue());
	}

	protected override object CreateExpressionWithAlias(IEnumerable<ParseItem> children)
	{
		// Builds a binary form: child 0 is the left ColumnExpression, child 1's raw token is the
		// operator text, and child 2 is the right-hand ExpressionAlias.
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasCopy(IEnumerable<ParseItem> children)
	{
		// This body and each one through CreateExpressionWithAliasThirteenth repeat
		// CreateExpressionWithAlias exactly, so the same three-child layout holds for all of them
		// and any change must be copied to each.
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasSecond(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasThird(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasFourth(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasFifth(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasSixth(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasSeventh(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasEighth(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasNinth(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasTenth(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasEleventh(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasTwelfth(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionWithAliasThirteenth(IEnumerable<ParseItem> children)
	{
		return new ColumnExpression((ColumnExpression)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ExpressionAlias)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateExpressionFromNode(IEnumerable<ParseItem> children)
	{
		// Wraps a single ScriptNode from child 0 in a ColumnExpression, giving the parent rule a
		// ColumnExpression whatever node the child produced.
		return new ColumnExpression((ScriptNode)children.ElementAtOrDefault(0).GetValue());
	}

	protected override object CreateExpressionFromNodeCopy(IEnumerable<ParseItem> children)
	{
		// Same body as CreateExpressionFromNode; the two stay interchangeable only while they are
		// edited together.
		return new ColumnExpression((ScriptNode)children.ElementAtOrDefault(0).GetValue());
	}

	protected override object CreateTermWithAlias(IEnumerable<ParseItem> children)
	{
		// Builds a binary ExpressionAlias: child 0 is the left ExpressionAlias, child 1's token is
		// the operator text, and child 2 is a ColumnReference2 on the right, so chains nest to the
		// left.
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasCopy(IEnumerable<ParseItem> children)
	{
		// This body and every one through CreateTermWithAliasNineteenth repeat
		// CreateTermWithAlias; all of them rely on the same child positions and casts.
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasSecond(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasThird(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasFourth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasFifth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasSixth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasSeventh(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasEighth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasNinth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasTenth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasEleventh(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasTwelfth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasThirteenth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasFourteenth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasFifteenth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasSixteenth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasSeventeenth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasEighteenth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermWithAliasNineteenth(IEnumerable<ParseItem> children)
	{
		return new ExpressionAlias((ExpressionAlias)children.ElementAtOrDefault(0).GetValue(), Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(1).Token), (ColumnReference2)children.ElementAtOrDefault(2).GetValue());
	}

	protected override object CreateTermFromColumn(IEnumerable<ParseItem> children)
	{
		// Uses the one-argument constructor, unlike CreateTermFromColumnUnqualified, which passes
		// the same child through the three-argument form.
		return new ExpressionAlias((ColumnReference2)children.ElementAtOrDefault(0).GetValue());
	}

	protected override object CreateTermFromColumnUnqualified(IEnumerable<ParseItem> children)
	{
		// Calls the binary constructor with no left operand and empty operator text, so the result
		// has the same shape as a CreateTermWithAlias node, with only its right side filled.
		return new ExpressionAlias(null, string.Empty, (ColumnReference2)children.ElementAtOrDefault(0).GetValue());
	}

	protected override object CreateColumnReference(IEnumerable<ParseItem> children)
	{
		// The token at child 0 is read first but passed second, after the ValueNode from child 1,
		// so the constructor's argument order is the reverse of the child order.
		string val=Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(0).Token);
		return new ColumnReference2((ValueNode)children.ElementAtOrDefault(1).GetValue(), val);
	}

	protected override object CreateColumnReferenceCopy(IEnumerable<ParseItem> children)
	{
		// This body and the ones through CreateColumnReferenceFifth are identical to
		// CreateColumnReference and depend on the same token-then-node layout.
		string val=Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(0).Token);
		return new ColumnReference2((ValueNode)children.ElementAtOrDefault(1).GetValue(), val);
	}

	protected override object CreateColumnReferenceSecond(IEnumerable<ParseItem> children)
	{
		string val=Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(0).Token);
		return new ColumnReference2((ValueNode)children.ElementAtOrDefault(1).GetValue(), val);
	}

	protected override object CreateColumnReferenceThird(IEnumerable<ParseItem> children)
	{
		string val=Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(0).Token);
		return new ColumnReference2((ValueNode)children.ElementAtOrDefault(1).GetValue(), val);
	}

	protected override object CreateColumnReferenceFourth(IEnumerable<ParseItem> children)
	{
		string val=Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(0).Token);
		return new ColumnReference2((ValueNode)children.ElementAtOrDefault(1).GetValue(), val);
	}

	protected override object CreateColumnReferenceFifth(IEnumerable<ParseItem> children)
	{
		string val=Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(0).Token);
		return new ColumnReference2((ValueNode)children.ElementAtOrDefault(1).GetValue(), val);
	}

	protected override object CreateColumnReferenceWithAlias(IEnumerable<ParseItem> children)
	{
		// Here the ValueNode is child 0 and the Alias2 is child 1, the opposite layout to
		// CreateColumnReference, even though both produce a ColumnReference2.
		Alias2 alias=(Alias2)children.ElementAtOrDefault(1).GetValue();
		return new ColumnReference2((ValueNode)children.ElementAtOrDefault(0).GetValue(), alias);
	}

	protected override object CreateProjection(IEnumerable<ParseItem> children)
	{
		// Four positional children feed the four-argument constructor; a null from any child, such
		// as an absent clause, is passed through as a null argument.
		return new ColumnReference2((ValueNode)children.ElementAtOrDefault(0).GetValue(), (Alias2)children.ElementAtOrDefault(1).GetValue(), (Clause2)children.ElementAtOrDefault(2).GetValue(), (TableListNode)children.ElementAtOrDefault(3).GetValue());
	}

	protected override object CreateFromClause(IEnumerable<ParseItem> children)
	{
		// Child 0 is not read; only the CompositePredicate at child 1 goes into the clause.
		return new FromClause2((CompositePredicate)children.ElementAtOrDefault(1).GetValue());
	}

	protected override object CreateJoinClause(IEnumerable<ParseItem> children)
	{
		// As in CreateFromClause, child 0 is skipped and the SelectStm at child 1 is wrapped.
		return new JoinClause3((SelectStm)children.ElementAtOrDefault(1).GetValue());
	}

	protected override object PassThroughFirst(IEnumerable<ParseItem> children)
	{
		// Returns the child's value unchanged, so this rule adds no node of its own and its parent
		// receives whatever the child built.
		return children.ElementAtOrDefault(0).GetValue();
	}

	protected override object CreatePredicate(IEnumerable<ParseItem> children)
	{
		// The name comes from child 0's built value, converted to a string; children 1 and 2
		// decide which node is produced.
		string val=Microsoft.VisualBasic.CompilerServices.Conversions.ToString(children.ElementAtOrDefault(0).GetValue());
		CreateStatement fnc=(CreateStatement)children.ElementAtOrDefault(1).GetValue();
		Projection ol=(Projection)children.ElementAtOrDefault(2).GetValue();
		// With no CreateStatement at child 1 the input is a plain name, and a Projection cannot be
		// attached to it.
		if ((fnc == null))
		{
			if ((ol != null))
			{
				// The message text is looked up by its numeric key; a non-null Projection without
				// a CreateStatement is rejected here rather than being dropped silently.
				throw new QueryException(Messages.Get(-594365414));
			}
			return new ColumnProjection(val);
		}
		else
		{
			// The name is lower-cased with the invariant culture, so "COUNT" and "Count" both
			// become "count" whatever the machine's culture is. In this branch val must be
			// non-null, since ToLowerInvariant is called on it.
			string sqlName=val.ToLowerInvariant();
			return new Predicate2(sqlName, fnc, ol);
		}
	}

	protected override object PassThroughFirstCopy(IEnumerable<ParseItem> children)
	{
		// Pass-through like PassThroughFirst: the parent receives child 0's value as it is.
		return children.ElementAtOrDefault(0).GetValue();
	}

	protected override object PassThroughFirstSecond(IEnumerable<ParseItem> children)
	{
		return children.ElementAtOrDefault(0).GetValue();
	}

	protected override object CreateTableSource(IEnumerable<ParseItem> children)
	{
		// Children 0 and 1 are not read; the OrderClause, ItemWrapper2 and RowLimit come from
		// positions 2, 3 and 4.
		return new Projection((OrderClause)children.ElementAtOrDefault(2).GetValue(), (ItemWrapper2)children.ElementAtOrDefault(3).GetValue(), (RowLimit)children.ElementAtOrDefault(4).GetValue());
	}

	protected override object PassThroughFirstThird(IEnumerable<ParseItem> children)
	{
		return children.ElementAtOrDefault(0).GetValue();
	}

	protected override object CreateProjectionFromItem(IEnumerable<ParseItem> children)
	{
		ItemWrapper2 orderby;
		OrderClause part=(OrderClause)children.ElementAtOrDefault(0).GetValue();
		orderby = (ItemWrapper2)children.ElementAtOrDefault(1).GetValue();
		// Both sides of the non-short-circuit & are evaluated, which gives the same result as &&
		// because both operands are plain null checks.
		if ((part == null) & (orderby == null))
		{
			// Returning null instead of an empty Projection lets a consumer's null check, such as
			// the one on ol in CreatePredicate, treat the clause as absent.
			return null;
		}
		else
		{
			// With only one part present the other is passed as null; for example, an OrderClause
			// with a null ItemWrapper2 gives Projection(part, null, null). The RowLimit slot is
			// always null in this form.
			return new Projection(part, orderby, null);
		}
	}

	protected override object ReturnAllRowsMessage(IEnumerable<ParseItem> children)
	{
		// Returns looked-up text instead of a node, so the parent receives a string value from
		// GetValue.
		return Messages.Get(-594365403);
	}

	protected override object ReturnPreviousRowsMessage(IEnumerable<ParseItem> children)
	{
		return Messages.Get(-594365368);
	}

	protected override object ReturnNothing(IEnumerable<ParseItem> children)
	{
		// A null value marks an optional part that did not appear; consumers test for null to tell
		// that apart from a built node.
		return null;
	}

	protected override object CreateSelectItem(IEnumerable<ParseItem> children)
	{
		// Child 0 is skipped; the ColumnConstraint at child 1 becomes the OrderClause.
		return new OrderClause((ColumnConstraint)children.ElementAtOrDefault(1).GetValue());
	}

	protected override object CreateSelectItemCopy(IEnumerable<ParseItem> children)
	{
		return new OrderClause((ColumnConstraint)children.ElementAtOrDefault(1).GetValue());
	}

	protected override object ReturnNothingCopy(IEnumerable<ParseItem> children)
	{
		return null;
	}

	protected override object CreateRowLimit(IEnumerable<ParseItem> children)
	{
		// Child 0 holds a scope value, such as the boxed RowScope that ReturnRowsScope or
		// ReturnRangeScope return. ToInteger turns it into its number and the cast turns that back
		// into RowScope, while child 1 supplies the bounding expression.
		return new RowLimit((RowScope)Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(children.ElementAtOrDefault(0).GetValue()), (ExpressionBase)children.ElementAtOrDefault(1).GetValue());
	}

	protected override object ReturnNothingSecond(IEnumerable<ParseItem> children)
	{
		return null;
	}

	protected override object CreateRowLimitAllRows(IEnumerable<ParseItem> children)
	{
		// A fixed scope with a null expression; no children are read.
		return new RowLimit(RowScope.AllRows, null);
	}

	protected override object CreateRowLimitPreviousRows(IEnumerable<ParseItem> children)
	{
		return new RowLimit(RowScope.PreviousRows, null);
	}

	protected override object ReturnRowsScope(IEnumerable<ParseItem> children)
	{
		// Returns a boxed RowScope, which CreateRowLimit turns back into the enum through its
		// integer conversion.
		return RowScope.Rows;
	}

	protected override object ReturnRangeScope(IEnumerable<ParseItem> children)
	{
		return RowScope.Range;
	}

	protected override object PassThroughFirstFourth(IEnumerable<ParseItem> children)
	{
		return children.ElementAtOrDefault(0).GetValue();
	}

	protected override object PassThroughFirstFifth(IEnumerable<ParseItem> children)
	{
		return children.ElementAtOrDefault(0).GetValue();
	}

	protected override object CreateOffsetUnbounded(IEnumerable<ParseItem> children)
	{
		// The count argument is -1 here and in CreateOffsetAll; only OffsetKind.Count reads a
		// number from the input.
		return new Offset(OffsetKind.Unbounded, -1);
	}

	protected override object CreateOffsetWithCount(IEnumerable<ParseItem> children)
	{
		// The token is converted to an integer, so a token of "3" gives Offset(OffsetKind.Count,
		// 3); a token that is not numeric throws InvalidCastException.
		return new Offset(OffsetKind.Count, Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(children.ElementAtOrDefault(0).Token));
	}

	protected override object CreateOffsetAll(IEnumerable<ParseItem> children)
	{
		return new Offset(OffsetKind.All, -1);
	}

	protected override object CreateRange(IEnumerable<ParseItem> children)
	{
		// Only children 1 and 3, the two Bound values, are read; children 0 and 2 are skipped.
		return new ConcatenatedExpression((Bound)children.ElementAtOrDefault(1).GetValue(), (Bound)children.ElementAtOrDefault(3).GetValue());
	}

	protected override object CreateWindow(IEnumerable<ParseItem> children)
	{
		// Wraps the Offset from child 0 so it can be used where an expression is required.
		return new WrappedExpression((Offset)children.ElementAtOrDefault(0).GetValue());
	}

	protected override object CreateWildcard(IEnumerable<ParseItem> children)
	{
		// Takes no input from the children; every match yields a new WildcardExpression.
		return new WildcardExpression();
	}

	protected override object CreateParameter(IEnumerable<ParseItem> children)
	{
		// The parameter number comes from the raw token; it must convert to an integer or the
		// conversion throws.
		return new Parameter(Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(children.ElementAtOrDefault(0).Token));
	}

	protected override object ReturnValueFirst(IEnumerable<ParseItem> children)
	{
		// Returns the raw Token rather than GetValue, so the parent rule receives the lexeme
		// itself as this rule's value; the three overrides after this one do the same.
		return children.ElementAtOrDefault(0).Token;
	}

	protected override object ReturnValueSecond(IEnumerable<ParseItem> children)
	{
		return children.ElementAtOrDefault(0).Token;
	}

	protected override object ReturnValueThird(IEnumerable<ParseItem> children)
	{
		return children.ElementAtOrDefault(0).Token;
	}

	protected override object ReturnValueFourth(IEnumerable<ParseItem> children)
	{
		return children.ElementAtOrDefault(0).Token;
	}

	protected override object CreateGrouping(IEnumerable<ParseItem> children)
	{
		// Children 1, 2 and 3 supply the leading expression, the body and the trailing expression,
		// in that order.
		return new Grouping2((ColumnExpression)children.ElementAtOrDefault(1).GetValue(), (GroupBody)children.ElementAtOrDefault(2).GetValue(), (ColumnExpression)children.ElementAtOrDefault(3).GetValue());
	}

	protected override object CreateGroupingSingle(IEnumerable<ParseItem> children)
	{
		// The expression is read from child 3, and with the predicate at child 1 it forms a
		// one-pair body; the two-argument Grouping2 constructor gets null in place of a trailing
		// expression.
		ColumnExpression expression = (ColumnExpression)children.ElementAtOrDefault(3).GetValue();
		return new Grouping2(new GroupBody(new GroupPair((CompositePredicate)children.ElementAtOrDefault(1).GetValue(), expression)), null);
	}

	protected override object CreateGroupingPaired(IEnumerable<ParseItem> children)
	{
		GroupPair pair = new GroupPair((CompositePredicate)children.ElementAtOrDefault(1).GetValue(), (ColumnExpression)children.ElementAtOrDefault(3).GetValue());
		// Children 1 and 3 form the only pair, and child 5 is the trailing expression; children 0,
		// 2 and 4 are not read.
		return new Grouping2(new GroupBody(pair), (ColumnExpression)children.ElementAtOrDefault(5).GetValue());
	}

	protected override object CreateGroupingFromList(IEnumerable<ParseItem> children)
	{
		GroupBody body = new GroupBody();
		// Each list item is paired with a generated integer key: the key is body.GetCount() + 1,
		// computed before that item's Add. If GetCount counts the pairs already added, items a, b
		// and c get keys 1, 2 and 3. The checked arithmetic throws OverflowException instead of
		// wrapping.
		foreach (ColumnExpression item in ((ExpressionList)children.ElementAtOrDefault(3).GetValue()).Items)
		{
			body.Add(new GroupPair(new ColumnExpression(new ExpressionAlias(new ColumnReference2(new IntegerValue(checked(body.GetCount() + 1))))), item, false));
		}
		// Complete is called once, after every pair has been added and before the body is handed
		// to Grouping2.
		body.Complete();
		return new Grouping2((ColumnExpression)children.ElementAtOrDefault(1).GetValue(), body, null);
	}

	protected override object CreateGroupingFromListReversed(IEnumerable<ParseItem> children)
	{
		GroupBody body = new GroupBody();
		foreach (ColumnExpression item in ((ExpressionList)children.ElementAtOrDefault(3).GetValue()).Items)
		{
			// Same numbering as CreateGroupingFromList, but with the item as the first member of
			// each pair and the generated key as the second.
			body.Add(new GroupPair(item, new ColumnExpression(new ExpressionAlias(new ColumnReference2(new IntegerValue(checked(body.GetCount() + 1))))), false));
		}
		body.Complete();
		return new Grouping2((ColumnExpression)children.ElementAtOrDefault(1).GetValue(), body, null);
	}

	protected override object CreateGroupingPairsFromList(IEnumerable<ParseItem> children)
	{
		GroupBody body = new GroupBody();
		// The items are copied into a new List, so dropping the odd last element below does not
		// change the ExpressionList from child 3.
		List<ColumnExpression> items = ((ExpressionList)children.ElementAtOrDefault(3).GetValue()).Items.ToList();
		ColumnExpression last = null;
		// With an odd count the final item has no partner, so it is set aside and becomes the
		// trailing expression. For example, a, b, c, d, e gives pairs (a, b) and (c, d) with e
		// trailing; four items give two pairs and a null trailing expression.
		if (items.Count % 2 == 1)
		{
			last = items.Last();
			items.Remove(last);
		}
		// The bound items.Count / 2 - 1 covers every whole pair. With an empty list it is -1, so
		// no pair is added; a single item leaves zero items after removal and only sets the
		// trailing expression.
		for (int i = 0; i <= items.Count / 2 - 1; i++)
		{
			body.Add(new GroupPair(items[i * 2], items[i * 2 + 1], false));
		}
		body.Complete();
		return new Grouping2((ColumnExpression)children.ElementAtOrDefault(1).GetValue(), body, last);
	}

	protected override object PassThroughFirstSixth(IEnumerable<ParseItem> children)
	{
		// Pass-through: child 0's value goes to the parent unchanged.
		return children.ElementAtOrDefault(0).GetValue();
	}
}
