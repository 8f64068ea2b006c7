using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using Sydadex.Sql;
using Sydadex.Sql.DataSources;
using Microsoft.VisualBasic.CompilerServices;

/// <summary>
/// Each override turns one grammar rule into a value; c holds that rule's parsed items in source
/// order, so every index here is a position in the rule and must follow any change to the grammar.
/// </summary>
sealed partial class NodeBuilder : NodeVisitor
{
    /// <summary>
    /// Keyword rules return fixed strings from the message table, so the reduced value does not
    /// depend on the token text.
    /// </summary>
    protected override object ReduceKeywordFirst(IEnumerable<ParseItem> c)
    {
        return Messages.cqf(-594376177);
    }

    /// <summary>
    /// Reduces to a real empty string, not null, so callers can use the result without a null
    /// check.
    /// </summary>
    protected override object ReduceEmptyString(IEnumerable<ParseItem> c)
    {
        return string.Empty;
    }

    protected override object ReduceKeywordSecond(IEnumerable<ParseItem> c)
    {
        return Messages.cqf(-594376104);
    }

    protected override object ReduceKeywordThird(IEnumerable<ParseItem> c)
    {
        return Messages.cqf(-594376114);
    }

    protected override object ReduceKeywordFourth(IEnumerable<ParseItem> c)
    {
        return Messages.cqf(-594376124);
    }

    protected override object ReduceKeywordFifth(IEnumerable<ParseItem> c)
    {
        return Messages.cqf(-594376080);
    }

    protected override object ReduceKeywordSixth(IEnumerable<ParseItem> c)
    {
        return Messages.cqf(-594376081);
    }

    protected override object ReduceFalse(IEnumerable<ParseItem> c)
    {
        return false;
    }

    protected override object ReduceTrue(IEnumerable<ParseItem> c)
    {
        return true;
    }

    protected override object ReduceTrueAlternate(IEnumerable<ParseItem> c)
    {
        return true;
    }

    /// <summary>
    /// Wraps the single root node, the first item, in a view list; a missing item gives null from
    /// ElementAtOrDefault and then a NullReferenceException on Value.
    /// </summary>
    protected override object ReduceScriptNode(IEnumerable<ParseItem> c)
    {
        return new ScriptNodeViewList((ScriptNode)c.ElementAtOrDefault(0).Value);
    }

    /// <summary>
    /// The list helper takes all items of the rule, not one position, so separators and repeated
    /// elements are handled in that helper.
    /// </summary>
    protected override object ReduceNodeList(IEnumerable<ParseItem> c)
    {
        return ScriptNodeList<ScriptNode>.Consolidate(c);
    }

    protected override object ReducePassFirst(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstB(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstC(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstD(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceComment(IEnumerable<ParseItem> c)
    {
        // The commented node is at index 1 and the comment text is the raw token value at index 3,
        // read through Raw and not reduced through Value.
        return new CommentStatement((ScriptNode)c.ElementAtOrDefault(1).Value, Conversions.ToString(c.ElementAtOrDefault(3).Raw));
    }

    protected override object ReducePassSecond(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(1).Value;
    }

    protected override object ReducePassSecondB(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(1).Value;
    }

    protected override object ReducePassSecondC(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(1).Value;
    }

    protected override object ReducePassSecondD(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(1).Value;
    }

    protected override object ReduceTriple(IEnumerable<ParseItem> c)
    {
        return new InValues((CompositePredicate)c.ElementAtOrDefault(0).Value, (TableOptions)c.ElementAtOrDefault(1).Value, (ItemWrapper2)c.ElementAtOrDefault(2).Value);
    }

    /// <summary>
    /// Same node as ReduceTriple but the rule has no leading predicate, so null is passed and the
    /// other items move down one position.
    /// </summary>
    protected override object ReducePairNullable(IEnumerable<ParseItem> c)
    {
        return new InValues(null, (TableOptions)c.ElementAtOrDefault(0).Value, (ItemWrapper2)c.ElementAtOrDefault(1).Value);
    }

    /// <summary>
    /// Both bounds go through Conversions.ToInteger, which throws when a reduced value is not
    /// numeric; no ordering between the two bounds is enforced here.
    /// </summary>
    protected override object ReduceRange(IEnumerable<ParseItem> c)
    {
        return new RangeNode(Conversions.ToInteger(c.ElementAtOrDefault(2).Value), Conversions.ToInteger(c.ElementAtOrDefault(4).Value));
    }

    protected override object ReduceItemList(IEnumerable<ParseItem> c)
    {
        return ScriptNodeList<StatementBlock>.Consolidate(c);
    }

    protected override object ReduceItemWrap(IEnumerable<ParseItem> c)
    {
        return new ItemWrapper((StatementBlock)c.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceStatementCastA(IEnumerable<ParseItem> c)
    {
        return (IScriptLines)c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceStatementCastB(IEnumerable<ParseItem> c)
    {
        return (IScriptLines)c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceStatementCastC(IEnumerable<ParseItem> c)
    {
        return (IScriptLines)c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceStatementCastD(IEnumerable<ParseItem> c)
    {
        return (IScriptLines)c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceStatementCastE(IEnumerable<ParseItem> c)
    {
        return (IScriptLines)c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceStatementCastF(IEnumerable<ParseItem> c)
    {
        return (IScriptLines)c.ElementAtOrDefault(0).Value;
    }

    /// <summary>
    /// Optional parts of the grammar that are absent reduce to null; constructors receiving them
    /// must accept null.
    /// </summary>
    protected override object ReduceNull(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReducePassFirstE(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceCondition(IEnumerable<ParseItem> c)
    {
        // The boolean flag is item 1 but is passed as the second argument, between the operands at
        // items 2 and 3.
        return new ValueListNode((JoinClause2)c.ElementAtOrDefault(2).Value, Conversions.ToBoolean(c.ElementAtOrDefault(1).Value), (JoinClause2)c.ElementAtOrDefault(3).Value);
    }

    protected override object ReduceNullB(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReducePassSecondE(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(1).Value;
    }

    protected override object ReduceFalseB(IEnumerable<ParseItem> c)
    {
        return false;
    }

    protected override object ReduceTrueB(IEnumerable<ParseItem> c)
    {
        return true;
    }

    protected override object ReducePassFirstF(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstG(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstH(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassSecondF(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(1).Value;
    }

    protected override object ReduceDeclareDatabase(IEnumerable<ParseItem> c)
    {
        // Item 0 is the keyword; items 1 to 5 fill the declaration in order, and each cast throws
        // InvalidCastException if the grammar yields another node type at that position.
        return new DeclareDatabase((DatabaseName)c.ElementAtOrDefault(1).Value, (IDataSource)c.ElementAtOrDefault(2).Value, (TableDefinition)c.ElementAtOrDefault(3).Value, (ValuesClause)c.ElementAtOrDefault(4).Value, (ColumnBinding)c.ElementAtOrDefault(5).Value);
    }

    protected override object ReduceInsertClause(IEnumerable<ParseItem> c)
    {
        return new InsertClause((InsertSource)c.ElementAtOrDefault(2).Value);
    }

    protected override object ReduceIdentifier(IEnumerable<ParseItem> c)
    {
        return new Identifier(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
    }

    protected override object ReduceInsertSource(IEnumerable<ParseItem> c)
    {
        return new InsertSource((Identifier)c.ElementAtOrDefault(0).Value, (SelectStm)c.ElementAtOrDefault(2).Value);
    }

    protected override object ReduceInsertList(IEnumerable<ParseItem> c)
    {
        return ScriptNodeList<InsertSource>.Consolidate(c);
    }

    protected override object ReduceValuesClause(IEnumerable<ParseItem> c)
    {
        return new ValuesClause((InsertSource)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceColumnBinding(IEnumerable<ParseItem> c)
    {
        // Items 2 and 5 carry the values; the items between them are fixed tokens of the rule.
        return new ColumnBinding((TextLiteral)c.ElementAtOrDefault(2).Value, (ItemReference)c.ElementAtOrDefault(5).Value);
    }

    protected override object ReduceColumnList(IEnumerable<ParseItem> c)
    {
        return new ColumnList((ColumnBinding)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceOptionListFilled(IEnumerable<ParseItem> c)
    {
        return new OptionList((ItemReference)c.ElementAtOrDefault(2).Value);
    }

    /// <summary>
    /// The filled and empty rules both yield an OptionList object, not null, so consumers get the
    /// same type either way.
    /// </summary>
    protected override object ReduceOptionListEmpty(IEnumerable<ParseItem> c)
    {
        return new OptionList();
    }

    protected override object ReduceBusinessItem(IEnumerable<ParseItem> c)
    {
        // Item 2 is skipped; the definition is item 3, and items 4 and 5 may be null where their
        // optional rules reduce to null.
        return new BusinessItem((ItemName)c.ElementAtOrDefault(0).Value, (JoinClause2)c.ElementAtOrDefault(1).Value, (BusinessItemDefinition)c.ElementAtOrDefault(3).Value, (HavingClause)c.ElementAtOrDefault(4).Value, (OptionList)c.ElementAtOrDefault(5).Value);
    }

    protected override object ReducePassFirstI(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullC(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReduceBusinessItemA(IEnumerable<ParseItem> c)
    {
        return new BusinessItemDefinition((ScriptNode)c.ElementAtOrDefault(0).Value);
    }

    /// <summary>
    /// This rule has a leading token, so the definition body is item 1 instead of item 0 as in the
    /// A and C variants.
    /// </summary>
    protected override object ReduceBusinessItemB(IEnumerable<ParseItem> c)
    {
        return new BusinessItemDefinition((ScriptNode)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceBusinessItemC(IEnumerable<ParseItem> c)
    {
        return new BusinessItemDefinition((ScriptNode)c.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceItemName(IEnumerable<ParseItem> c)
    {
        return new ItemName(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
    }

    protected override object ReduceBusinessItemList(IEnumerable<ParseItem> c)
    {
        return ScriptNodeList<BusinessItem>.Consolidate(c);
    }

    protected override object ReduceItemReference(IEnumerable<ParseItem> c)
    {
        return new ItemReference((BusinessItem)c.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceTextLiteral(IEnumerable<ParseItem> c)
    {
        return new TextLiteral(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
    }

    protected override object ReducePassFirstJ(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullD(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReducePassFirstK(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullE(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReducePassFirstL(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullF(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReduceExpressionPair(IEnumerable<ParseItem> c)
    {
        return new ProcedureCallNode((IdentifierNode)c.ElementAtOrDefault(0).Value, (ProcedureNodeList)c.ElementAtOrDefault(1).Value);
    }

    /// <summary>
    /// Single-argument form: the procedure is at index 1, after a leading token.
    /// </summary>
    protected override object ReduceExpressionSingle(IEnumerable<ParseItem> c)
    {
        return new ProcedureCallNode((ProcedureNode)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceNullG(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReduceFromClause(IEnumerable<ParseItem> c)
    {
        return new FromClause((FromSelectNode)c.ElementAtOrDefault(1).Value, (ProcedureNodeList)c.ElementAtOrDefault(3).Value);
    }

    protected override object ReduceNullH(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReducePassSecondG(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(1).Value;
    }

    protected override object ReduceTableRef(IEnumerable<ParseItem> c)
    {
        return new ScriptStatementList((ProcedureCallNode)c.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceExpressionListAll(IEnumerable<ParseItem> c)
    {
        return ScriptNodeList<ProcedureCallNode>.Consolidate(c);
    }

    protected override object ReduceExpressionListAgain(IEnumerable<ParseItem> c)
    {
        return ScriptNodeList<ProcedureCallNode>.Consolidate(c);
    }

    protected override object ReduceSelectExpression(IEnumerable<ParseItem> c)
    {
        // Items 3 and 4 are skipped; the statement list is item 5.
        return new ProcedureNode((IdentifierNode)c.ElementAtOrDefault(0).Value, (FromClause)c.ElementAtOrDefault(1).Value, (GroupClause)c.ElementAtOrDefault(2).Value, (ScriptStatementList)c.ElementAtOrDefault(5).Value);
    }

    protected override object ReduceOrderedExpression(IEnumerable<ParseItem> c)
    {
        // The procedure is at index 4 and the flag at index 1, so the tokens between them belong
        // to the rule, not the node.
        return new OrderedExpression((ProcedureNode)c.ElementAtOrDefault(4).Value, Conversions.ToBoolean(c.ElementAtOrDefault(1).Value));
    }

    protected override object ReduceDataSourceRef(IEnumerable<ParseItem> c)
    {
        // The data source object comes from the configuration definition at index 4, not from a
        // node built here.
        return DatasourceBase.FromConfiguration((DataSourceDefinition)c.ElementAtOrDefault(4).Value);
    }

    protected override object ReducePassFirstM(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullI(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReduceParameterItem(IEnumerable<ParseItem> c)
    {
        return new ParameterItem((ParameterType)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceTermExpression(IEnumerable<ParseItem> c)
    {
        return new TermExpression((JoinClause2)c.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceTermWrapper(IEnumerable<ParseItem> c)
    {
        return new TermWrapper((TermExpression)c.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceTermList(IEnumerable<ParseItem> c)
    {
        return ScriptNodeList<TermExpression>.Consolidate(c);
    }

    protected override object ReduceTermListAgain(IEnumerable<ParseItem> c)
    {
        return ScriptNodeList<TermExpression>.Consolidate(c);
    }

    protected override object ReducePassFirstN(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstO(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceBinaryTerm(IEnumerable<ParseItem> c)
    {
        // Items 2 and 3 are fixed tokens; the right-hand wrapper comes from index 4.
        return new TermExpression((FileTreeKey)c.ElementAtOrDefault(0).Value, (TermExpression)c.ElementAtOrDefault(1).Value, (TermWrapper)c.ElementAtOrDefault(4).Value);
    }

    protected override object ReduceNameLiteral(IEnumerable<ParseItem> c)
    {
        return new FileTreeKey(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
    }

    protected override object ReduceNullJ(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReducePassSecondH(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(1).Value;
    }

    protected override object ReduceExpressionWrapper(IEnumerable<ParseItem> c)
    {
        return new ExpressionWrapper2((ValueExpression2)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceValueExpressionA(IEnumerable<ParseItem> c)
    {
        return new ValueExpression2((ScriptNode)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceValueExpressionB(IEnumerable<ParseItem> c)
    {
        return new ValueExpression2((ScriptNode)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceBinaryExpression(IEnumerable<ParseItem> c)
    {
        // Both operands sit after a token, at indices 1 and 3.
        return new BinaryExpression((ValueExpression2)c.ElementAtOrDefault(1).Value, (TermExpression)c.ElementAtOrDefault(3).Value);
    }

    protected override object ReduceJoinClause(IEnumerable<ParseItem> c)
    {
        return new JoinClause((TextNotice)c.ElementAtOrDefault(2).Value);
    }

    protected override object ReducePassFirstP(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullK(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReducePassThirdA(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(2).Value;
    }

    protected override object ReduceSelectList(IEnumerable<ParseItem> c)
    {
        return ScriptNodeList<SelectStatement>.Consolidate(c);
    }

    protected override object ReduceTableDefinition(IEnumerable<ParseItem> c)
    {
        return new TableDefinition((SelectStatement)c.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceColumnDefinitionSingle(IEnumerable<ParseItem> c)
    {
        return new ColumnDefinition((ColumnItem)c.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceColumnItemList(IEnumerable<ParseItem> c)
    {
        return ScriptNodeList<ColumnItem>.Consolidate(c);
    }

    protected override object ReduceNullL(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReduceSelectStatement(IEnumerable<ParseItem> c)
    {
        // Item 1 is a fixed token between the notice at 0 and the table identifier at 2.
        return new SelectStatement((TextNotice)c.ElementAtOrDefault(0).Value, (TableIdentifier)c.ElementAtOrDefault(2).Value, (ColumnConstraint)c.ElementAtOrDefault(3).Value, (ColumnDefinition)c.ElementAtOrDefault(4).Value);
    }

    protected override object ReduceNullM(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReducePassSecondI(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(1).Value;
    }

    protected override object ReducePassFirstQ(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstR(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstS(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstT(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstU(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstV(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstW(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstX(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassThirdB(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(2).Value;
    }

    /// <summary>
    /// An explicit empty node is returned where a later step needs an object even with no content.
    /// </summary>
    protected override object ReduceEmptyClause(IEnumerable<ParseItem> c)
    {
        return new EmptyClause();
    }

    /// <summary>
    /// The three period filters differ only in PeriodKind; each reads its column projection from
    /// index 1.
    /// </summary>
    protected override object ReducePeriodYearToDate(IEnumerable<ParseItem> c)
    {
        return new PeriodFilter(PeriodKind.YTD, (ColumnProjection)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReducePeriodQuarterToDate(IEnumerable<ParseItem> c)
    {
        return new PeriodFilter(PeriodKind.QTD, (ColumnProjection)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReducePeriodMonthToDate(IEnumerable<ParseItem> c)
    {
        return new PeriodFilter(PeriodKind.MTD, (ColumnProjection)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceAggregateItem(IEnumerable<ParseItem> c)
    {
        return new AggregateItem((ColumnConstraint)c.ElementAtOrDefault(2).Value);
    }

    protected override object ReduceGroupItem(IEnumerable<ParseItem> c)
    {
        return new GroupItem((TextNotice)c.ElementAtOrDefault(2).Value);
    }

    protected override object ReducePassFirstY(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstZ(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceHavingClause(IEnumerable<ParseItem> c)
    {
        return new HavingClause((HavingTerm)c.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceHavingTermList(IEnumerable<ParseItem> c)
    {
        return ScriptNodeList<HavingTerm>.Consolidate(c);
    }

    protected override object ReduceNullN(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReducePassThirdC(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(2).Value;
    }

    protected override object ReduceSubqueryExpression(IEnumerable<ParseItem> c)
    {
        // The nested select is at index 2, inside the surrounding tokens.
        return new SubqueryExpression((SelectStm)c.ElementAtOrDefault(2).Value);
    }

    protected override object ReduceEmptyExpression(IEnumerable<ParseItem> c)
    {
        return new EmptyExpression();
    }

    protected override object ReduceFunctionCall(IEnumerable<ParseItem> c)
    {
        return new FunctionCall((CompositePredicate)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceStringValue(IEnumerable<ParseItem> c)
    {
        return new StringValue(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
    }

    /// <summary>
    /// Every occurrence of a fixed substring is removed from the token before the node is built.
    /// </summary>
    protected override object ReduceCleanedStringValue(IEnumerable<ParseItem> c)
    {
        return new CleanedStringValue(Conversions.ToString(c.ElementAtOrDefault(0).Raw).Replace(Messages.cqf(-594375777), string.Empty));
    }

    /// <summary>
    /// The token value goes through decimal first, so a numeric token of any boxed type converts;
    /// Convert.ToInt32 rounds a fractional decimal to even and throws OverflowException outside the
    /// int range.
    /// </summary>
    protected override object ReduceIntegerValue(IEnumerable<ParseItem> c)
    {
        decimal value = Convert.ToDecimal(RuntimeHelpers.GetObjectValue(c.ElementAtOrDefault(0).Raw));
        return new IntegerValue(Convert.ToInt32(value));
    }

    protected override object ReduceNegativeIntegerValue(IEnumerable<ParseItem> c)
    {
        // The sign is a separate item at index 0, so the number is read from index 1.
        decimal value = Convert.ToDecimal(RuntimeHelpers.GetObjectValue(c.ElementAtOrDefault(1).Raw));
        // Negating before the conversion lets the decimal for 2147483648 become int.MinValue; the
        // same number without the sign overflows in ReduceIntegerValue.
        return new IntegerValue(Convert.ToInt32(decimal.Negate(value)));
    }

    /// <summary>
    /// The minus sign is the item at index 0 and the digits are at index 1.
    /// </summary>
    protected override object ReduceNegativeDoubleValue(IEnumerable<ParseItem> c)
    {
        double result;
        string str = Conversions.ToString(c.ElementAtOrDefault(1).Raw);
        // The invariant culture keeps '.' as the decimal separator whatever culture the process
        // runs under; a token double.Parse rejects throws FormatException here.
        result = double.Parse(str, System.Globalization.CultureInfo.InvariantCulture);
        // The value is negated and the source text is rebuilt with a prefix, so the node keeps
        // both the number and its written form.
        return new DoubleValue(-result, Messages.cqf(-594375788) + str);
    }

    /// <summary>
    /// A SQL NULL literal becomes its own node, unlike the absent-part rules that return a plain
    /// null.
    /// </summary>
    protected override object ReduceNullValue(IEnumerable<ParseItem> c)
    {
        return new NullValue();
    }

    protected override object ReduceDoubleValue(IEnumerable<ParseItem> c)
    {
        double result;
        string str = Conversions.ToString(c.ElementAtOrDefault(0).Raw);
        result = double.Parse(str, System.Globalization.CultureInfo.InvariantCulture);
        // The original token text is kept next to the parsed double, so later output can show the
        // literal as written, not as the double's own formatting.
        return new DoubleValue(result, str);
    }

    protected override object ReducePassFirstAa(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNameValue(IEnumerable<ParseItem> c)
    {
        return new NameValue(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
    }

    /// <summary>
    /// Unwraps a quoted token: drops one leading and one trailing delimiter if present, then
    /// collapses the doubled delimiter inside to a single one.
    /// </summary>
    protected override object ReduceSmtpAddress(IEnumerable<ParseItem> c)
    {
        string str = Conversions.ToString(c.ElementAtOrDefault(0).Raw);
        // Each end is checked separately, so a token with a delimiter only at the start or only at
        // the end still has that one character removed.
        if (str.StartsWith(Messages.cqf(-594375796)))
        {
            str = str.Substring(1);
        }

        if (str.EndsWith(Messages.cqf(-594375796)))
        {
            // A token that is just one delimiter loses it above and is empty here, so Length - 1
            // would be -1; checked arithmetic throws an OverflowException only when the int range
            // is exceeded, so Substring(0, -1) throws ArgumentOutOfRangeException instead.
            str = str.Substring(0, checked(str.Length - 1));
        }

        // This runs after the ends are trimmed, so a doubled delimiter at an edge of the body is
        // not mistaken for the outer wrapper.
        str = str.Replace(Messages.cqf(-594375804), Messages.cqf(-594375796));
        return new JoinClause2(str);
    }

    protected override object ReduceSmtpAddressItem(IEnumerable<ParseItem> c)
    {
        return new SmtpAddress(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
    }

    protected override object ReduceSmptAccount(IEnumerable<ParseItem> c)
    {
        // The address is at index 2 and the server definition at index 5; the other positions hold
        // fixed tokens of the rule.
        return new SmptAccount((SmtpAddress)c.ElementAtOrDefault(2).Value, (DataSourceDefinition)c.ElementAtOrDefault(5).Value);
    }

    protected override object ReduceNullO(IEnumerable<ParseItem> c)
    {
        return null;
    }

    protected override object ReducePassFirstAb(IEnumerable<ParseItem> c)
    {
        return c.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceParenExpression(IEnumerable<ParseItem> c)
    {
        return new ParenExpression((JoinClause2)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceUnaryExpression(IEnumerable<ParseItem> c)
    {
        return new UnaryExpression((JoinClause2)c.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceQuotedValue(IEnumerable<ParseItem> c)
    {
        return new TextNode2(Conversions.ToString(c.ElementAtOrDefault(0).Raw));
    }
}
