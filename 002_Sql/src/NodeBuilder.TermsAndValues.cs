/*
 * Turns each reduced grammar rule into the value stored for it. These values are keyword text and
 * flags, literals parsed from raw token text, tree nodes assembled from the values of a rule's
 * items, and lists handed to ScriptNodeList<T>.Consolidate. None of the methods calls another.
 * Nested parts are read from an item's Value through a reference cast, which lets null through and
 * throws InvalidCastException on a different type. Leaf text is read from Raw. Pass-through rules
 * hand a child's value up unchanged, and null-returning rules stand for absent optional parts that
 * constructors then receive as null.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using Sydadex.Sql;
using Sydadex.Sql.DataSources;
using Microsoft.VisualBasic.CompilerServices;

/// <summary>
/// Each override turns one grammar rule into a value; tokens hold that rule's parsed items in source
/// order, so every index here is a position in the rule and must follow any change to the grammar.
/// </summary>
sealed partial class NodeBuilder : NodeVisitor
{
    /// <summary>
    /// Ignores its items and returns the text Messages.cqf gives for a fixed key. The five keyword
    /// rules after it differ only in that key, so the keyword text itself is set in Messages and
    /// not here.
    /// </summary>
    protected override object ReduceKeywordFirst(IEnumerable<ParseItem> tokens)
    {
        return Messages.cqf(-594376177);
    }

    /// <summary>
    /// Yields an empty string rather than the null that the ReduceNull rules return, so a consumer
    /// of this rule gets usable text.
    /// </summary>
    protected override object ReduceEmptyString(IEnumerable<ParseItem> tokens)
    {
        return string.Empty;
    }

    protected override object ReduceKeywordSecond(IEnumerable<ParseItem> tokens)
    {
        return Messages.cqf(-594376104);
    }

    protected override object ReduceKeywordThird(IEnumerable<ParseItem> tokens)
    {
        return Messages.cqf(-594376114);
    }

    protected override object ReduceKeywordFourth(IEnumerable<ParseItem> tokens)
    {
        return Messages.cqf(-594376124);
    }

    protected override object ReduceKeywordFifth(IEnumerable<ParseItem> tokens)
    {
        return Messages.cqf(-594376080);
    }

    protected override object ReduceKeywordSixth(IEnumerable<ParseItem> tokens)
    {
        return Messages.cqf(-594376081);
    }

    /// <summary>
    /// Flag rules return boxed bool values. ReduceCondition and ReduceOrderedExpression read flags
    /// through Conversions.ToBoolean, under which a null item counts as false.
    /// </summary>
    protected override object ReduceFalse(IEnumerable<ParseItem> tokens)
    {
        return false;
    }

    protected override object ReduceTrue(IEnumerable<ParseItem> tokens)
    {
        return true;
    }

    /// <summary>
    /// A second rule that also gives true, so later code cannot tell which of the two rules
    /// matched.
    /// </summary>
    protected override object ReduceTrueAlternate(IEnumerable<ParseItem> tokens)
    {
        return true;
    }

    /// <summary>
    /// Wraps the single root node, the first item, in a view list; a missing item gives null from
    /// ElementAtOrDefault and then a NullReferenceException on Value.
    /// </summary>
    protected override object ReduceScriptNode(IEnumerable<ParseItem> tokens)
    {
        return new ScriptNodeViewList((ScriptNode)tokens.ElementAtOrDefault(0).Value);
    }

    /// <summary>
    /// Passes the whole item sequence, not one index, to Consolidate, which decides how the rule's
    /// parts merge into one list. Every list rule in this class follows this pattern with its own
    /// element type.
    /// </summary>
    protected override object ReduceNodeList(IEnumerable<ParseItem> tokens)
    {
        return ScriptNodeList<ScriptNode>.Consolidate(tokens);
    }

    /// <summary>
    /// Pass-through rule: the first item's value goes up unchanged and uncast, so the result keeps
    /// whatever type the child rule built. The other PassFirst variants differ only in the rule
    /// they serve.
    /// </summary>
    protected override object ReducePassFirst(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstB(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstC(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstD(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceComment(IEnumerable<ParseItem> tokens)
    {
        // The commented node is at index 1 and the comment text is the raw token value at index 3,
        // read through Raw and not reduced through Value.
        return new CommentStatement((ScriptNode)tokens.ElementAtOrDefault(1).Value, Conversions.ToString(tokens.ElementAtOrDefault(3).Raw));
    }

    /// <summary>
    /// Reads the second item; the value of the token at index 0 is dropped.
    /// </summary>
    protected override object ReducePassSecond(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(1).Value;
    }

    protected override object ReducePassSecondB(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(1).Value;
    }

    protected override object ReducePassSecondC(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(1).Value;
    }

    protected override object ReducePassSecondD(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(1).Value;
    }

    /// <summary>
    /// Maps three consecutive items onto InValues. A null Value passes the casts, while a child of
    /// another type throws InvalidCastException.
    /// </summary>
    protected override object ReduceTriple(IEnumerable<ParseItem> tokens)
    {
        return new InValues((CompositePredicate)tokens.ElementAtOrDefault(0).Value, (TableOptions)tokens.ElementAtOrDefault(1).Value, (ItemWrapper2)tokens.ElementAtOrDefault(2).Value);
    }

    /// <summary>
    /// The shorter form of ReduceTriple: the first InValues argument is null, and the other two
    /// parts move down to indexes 0 and 1.
    /// </summary>
    protected override object ReducePairNullable(IEnumerable<ParseItem> tokens)
    {
        return new InValues(null, (TableOptions)tokens.ElementAtOrDefault(0).Value, (ItemWrapper2)tokens.ElementAtOrDefault(1).Value);
    }

    /// <summary>
    /// Items 2 and 4 become the two bounds through Conversions.ToInteger. For example, the string
    /// "10" gives 10, a double 2.5 gives 2 because halves round to even, and a null Value gives 0
    /// instead of failing.
    /// </summary>
    protected override object ReduceRange(IEnumerable<ParseItem> tokens)
    {
        return new RangeNode(Conversions.ToInteger(tokens.ElementAtOrDefault(2).Value), Conversions.ToInteger(tokens.ElementAtOrDefault(4).Value));
    }

    /// <summary>
    /// Same Consolidate pattern as ReduceNodeList, typed for StatementBlock elements.
    /// </summary>
    protected override object ReduceItemList(IEnumerable<ParseItem> tokens)
    {
        return ScriptNodeList<StatementBlock>.Consolidate(tokens);
    }

    protected override object ReduceItemWrap(IEnumerable<ParseItem> tokens)
    {
        return new ItemWrapper((StatementBlock)tokens.ElementAtOrDefault(0).Value);
    }

    /// <summary>
    /// The cast leaves the value as it is. It only makes the reduction throw when the child is not
    /// an IScriptLines, and a null passes through. The five rules after it do the same for their
    /// own children.
    /// </summary>
    protected override object ReduceStatementCastA(IEnumerable<ParseItem> tokens)
    {
        return (IScriptLines)tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceStatementCastB(IEnumerable<ParseItem> tokens)
    {
        return (IScriptLines)tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceStatementCastC(IEnumerable<ParseItem> tokens)
    {
        return (IScriptLines)tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceStatementCastD(IEnumerable<ParseItem> tokens)
    {
        return (IScriptLines)tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceStatementCastE(IEnumerable<ParseItem> tokens)
    {
        return (IScriptLines)tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceStatementCastF(IEnumerable<ParseItem> tokens)
    {
        return (IScriptLines)tokens.ElementAtOrDefault(0).Value;
    }

    /// <summary>
    /// Null marks an absent optional part. A constructor that reads this item receives null in that
    /// slot, because reference casts let null through.
    /// </summary>
    protected override object ReduceNull(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object ReducePassFirstE(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    /// <summary>
    /// The items are not in constructor order: item 2 is the first argument, the flag at item 1 is
    /// the second, and item 3 is the third. A boxed bool from a flag rule is used as is.
    /// </summary>
    protected override object ReduceCondition(IEnumerable<ParseItem> tokens)
    {
        return new ValueListNode((JoinClause2)tokens.ElementAtOrDefault(2).Value, Conversions.ToBoolean(tokens.ElementAtOrDefault(1).Value), (JoinClause2)tokens.ElementAtOrDefault(3).Value);
    }

    protected override object ReduceNullB(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object ReducePassSecondE(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(1).Value;
    }

    protected override object ReduceFalseB(IEnumerable<ParseItem> tokens)
    {
        return false;
    }

    protected override object ReduceTrueB(IEnumerable<ParseItem> tokens)
    {
        return true;
    }

    protected override object ReducePassFirstF(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstG(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstH(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassSecondF(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(1).Value;
    }

    /// <summary>
    /// Item 0 is a token and is skipped. Items 1 to 5 map in order to the five constructor
    /// arguments, so any optional part reduced to null reaches DeclareDatabase as null.
    /// </summary>
    protected override object ReduceDeclareDatabase(IEnumerable<ParseItem> tokens)
    {
        return new DeclareDatabase((DatabaseName)tokens.ElementAtOrDefault(1).Value, (IDataSource)tokens.ElementAtOrDefault(2).Value, (TableDefinition)tokens.ElementAtOrDefault(3).Value, (ValuesClause)tokens.ElementAtOrDefault(4).Value, (ColumnBinding)tokens.ElementAtOrDefault(5).Value);
    }

    /// <summary>
    /// Only item 2 carries data; items 0 and 1 are tokens.
    /// </summary>
    protected override object ReduceInsertClause(IEnumerable<ParseItem> tokens)
    {
        return new InsertClause((InsertSource)tokens.ElementAtOrDefault(2).Value);
    }

    /// <summary>
    /// Takes the token's Raw text rather than a reduced Value, so the name is kept exactly as the
    /// scanner produced it.
    /// </summary>
    protected override object ReduceIdentifier(IEnumerable<ParseItem> tokens)
    {
        return new Identifier(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
    }

    /// <summary>
    /// Item 0 names the source and item 2 holds the SelectStm; the value of item 1 is dropped.
    /// </summary>
    protected override object ReduceInsertSource(IEnumerable<ParseItem> tokens)
    {
        return new InsertSource((Identifier)tokens.ElementAtOrDefault(0).Value, (SelectStm)tokens.ElementAtOrDefault(2).Value);
    }

    protected override object ReduceInsertList(IEnumerable<ParseItem> tokens)
    {
        return ScriptNodeList<InsertSource>.Consolidate(tokens);
    }

    /// <summary>
    /// Reads item 1 only; item 0 is a token.
    /// </summary>
    protected override object ReduceValuesClause(IEnumerable<ParseItem> tokens)
    {
        return new ValuesClause((InsertSource)tokens.ElementAtOrDefault(1).Value);
    }

    /// <summary>
    /// Reads items 2 and 5; the other four positions are tokens of the rule.
    /// </summary>
    protected override object ReduceColumnBinding(IEnumerable<ParseItem> tokens)
    {
        return new ColumnBinding((TextLiteral)tokens.ElementAtOrDefault(2).Value, (ItemReference)tokens.ElementAtOrDefault(5).Value);
    }

    protected override object ReduceColumnList(IEnumerable<ParseItem> tokens)
    {
        return new ColumnList((ColumnBinding)tokens.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceOptionListFilled(IEnumerable<ParseItem> tokens)
    {
        return new OptionList((ItemReference)tokens.ElementAtOrDefault(2).Value);
    }

    /// <summary>
    /// The empty form builds an OptionList with no reference instead of returning null, so a rule
    /// that reads options gets an object from this reduction.
    /// </summary>
    protected override object ReduceOptionListEmpty(IEnumerable<ParseItem> tokens)
    {
        return new OptionList();
    }

    /// <summary>
    /// Item 2 is skipped. The definition, having clause and options come from items 3, 4 and 5, so
    /// adding a token before them in the grammar shifts all three indexes.
    /// </summary>
    protected override object ReduceBusinessItem(IEnumerable<ParseItem> tokens)
    {
        return new BusinessItem((ItemName)tokens.ElementAtOrDefault(0).Value, (JoinClause2)tokens.ElementAtOrDefault(1).Value, (BusinessItemDefinition)tokens.ElementAtOrDefault(3).Value, (HavingClause)tokens.ElementAtOrDefault(4).Value, (OptionList)tokens.ElementAtOrDefault(5).Value);
    }

    protected override object ReducePassFirstI(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullC(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    /// <summary>
    /// All three definition rules wrap a ScriptNode the same way. Only the second form reads index
    /// 1, because its first item is a token.
    /// </summary>
    protected override object ReduceBusinessItemA(IEnumerable<ParseItem> tokens)
    {
        return new BusinessItemDefinition((ScriptNode)tokens.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceBusinessItemB(IEnumerable<ParseItem> tokens)
    {
        return new BusinessItemDefinition((ScriptNode)tokens.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceBusinessItemC(IEnumerable<ParseItem> tokens)
    {
        return new BusinessItemDefinition((ScriptNode)tokens.ElementAtOrDefault(0).Value);
    }

    /// <summary>
    /// Raw text, as in ReduceIdentifier.
    /// </summary>
    protected override object ReduceItemName(IEnumerable<ParseItem> tokens)
    {
        return new ItemName(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
    }

    protected override object ReduceBusinessItemList(IEnumerable<ParseItem> tokens)
    {
        return ScriptNodeList<BusinessItem>.Consolidate(tokens);
    }

    protected override object ReduceItemReference(IEnumerable<ParseItem> tokens)
    {
        return new ItemReference((BusinessItem)tokens.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceTextLiteral(IEnumerable<ParseItem> tokens)
    {
        return new TextLiteral(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
    }

    protected override object ReducePassFirstJ(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullD(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object ReducePassFirstK(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullE(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object ReducePassFirstL(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullF(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    /// <summary>
    /// The two-argument form takes the name from item 0 and the argument list from item 1.
    /// ReduceExpressionSingle below uses another constructor, with only the node at item 1.
    /// </summary>
    protected override object ReduceExpressionPair(IEnumerable<ParseItem> tokens)
    {
        return new ProcedureCallNode((IdentifierNode)tokens.ElementAtOrDefault(0).Value, (ProcedureNodeList)tokens.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceExpressionSingle(IEnumerable<ParseItem> tokens)
    {
        return new ProcedureCallNode((ProcedureNode)tokens.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceNullG(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    /// <summary>
    /// Item 1 is the source and item 3 is the list; items 0 and 2 are tokens.
    /// </summary>
    protected override object ReduceFromClause(IEnumerable<ParseItem> tokens)
    {
        return new FromClause((FromSelectNode)tokens.ElementAtOrDefault(1).Value, (ProcedureNodeList)tokens.ElementAtOrDefault(3).Value);
    }

    protected override object ReduceNullH(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object ReducePassSecondG(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(1).Value;
    }

    protected override object ReduceTableRef(IEnumerable<ParseItem> tokens)
    {
        return new ScriptStatementList((ProcedureCallNode)tokens.ElementAtOrDefault(0).Value);
    }

    /// <summary>
    /// Both this rule and ReduceExpressionListAgain pass their items to the same Consolidate, so
    /// the two grammar forms yield the same list type.
    /// </summary>
    protected override object ReduceExpressionListAll(IEnumerable<ParseItem> tokens)
    {
        return ScriptNodeList<ProcedureCallNode>.Consolidate(tokens);
    }

    protected override object ReduceExpressionListAgain(IEnumerable<ParseItem> tokens)
    {
        return ScriptNodeList<ProcedureCallNode>.Consolidate(tokens);
    }

    /// <summary>
    /// Reads items 0, 1, 2 and 5. The values at 3 and 4 are dropped, so those positions must stay
    /// tokens if the constructor arguments are not to shift.
    /// </summary>
    protected override object ReduceSelectExpression(IEnumerable<ParseItem> tokens)
    {
        return new ProcedureNode((IdentifierNode)tokens.ElementAtOrDefault(0).Value, (FromClause)tokens.ElementAtOrDefault(1).Value, (GroupClause)tokens.ElementAtOrDefault(2).Value, (ScriptStatementList)tokens.ElementAtOrDefault(5).Value);
    }

    /// <summary>
    /// The node is read from index 4, while the flag at index 1 is converted with
    /// Conversions.ToBoolean and passed second.
    /// </summary>
    protected override object ReduceOrderedExpression(IEnumerable<ParseItem> tokens)
    {
        return new OrderedExpression((ProcedureNode)tokens.ElementAtOrDefault(4).Value, Conversions.ToBoolean(tokens.ElementAtOrDefault(1).Value));
    }

    /// <summary>
    /// Creates the data source while the tree is being built, by handing the definition at item 4
    /// to DatasourceBase.FromConfiguration. Anything that factory does or throws therefore happens
    /// during parsing.
    /// </summary>
    protected override object ReduceDataSourceRef(IEnumerable<ParseItem> tokens)
    {
        return DatasourceBase.FromConfiguration((DataSourceDefinition)tokens.ElementAtOrDefault(4).Value);
    }

    protected override object ReducePassFirstM(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullI(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    /// <summary>
    /// Reads item 1; item 0 is a token.
    /// </summary>
    protected override object ReduceParameterItem(IEnumerable<ParseItem> tokens)
    {
        return new ParameterItem((ParameterType)tokens.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceTermExpression(IEnumerable<ParseItem> tokens)
    {
        return new TermExpression((JoinClause2)tokens.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceTermWrapper(IEnumerable<ParseItem> tokens)
    {
        return new TermWrapper((TermExpression)tokens.ElementAtOrDefault(0).Value);
    }

    /// <summary>
    /// Same Consolidate pattern; ReduceTermListAgain yields the same list type for its own rule.
    /// </summary>
    protected override object ReduceTermList(IEnumerable<ParseItem> tokens)
    {
        return ScriptNodeList<TermExpression>.Consolidate(tokens);
    }

    protected override object ReduceTermListAgain(IEnumerable<ParseItem> tokens)
    {
        return ScriptNodeList<TermExpression>.Consolidate(tokens);
    }

    protected override object ReducePassFirstN(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstO(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    /// <summary>
    /// Items 0, 1 and 4 feed the three-argument TermExpression constructor, and items 2 and 3 are
    /// dropped. ReduceTermExpression above uses the one-argument constructor.
    /// </summary>
    protected override object ReduceBinaryTerm(IEnumerable<ParseItem> tokens)
    {
        return new TermExpression((FileTreeKey)tokens.ElementAtOrDefault(0).Value, (TermExpression)tokens.ElementAtOrDefault(1).Value, (TermWrapper)tokens.ElementAtOrDefault(4).Value);
    }

    /// <summary>
    /// Raw token text becomes the key, unreduced.
    /// </summary>
    protected override object ReduceNameLiteral(IEnumerable<ParseItem> tokens)
    {
        return new FileTreeKey(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
    }

    protected override object ReduceNullJ(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object ReducePassSecondH(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(1).Value;
    }

    protected override object ReduceExpressionWrapper(IEnumerable<ParseItem> tokens)
    {
        return new ExpressionWrapper2((ValueExpression2)tokens.ElementAtOrDefault(1).Value);
    }

    /// <summary>
    /// Both value-expression rules read index 1 and build the same type, so the two forms cannot be
    /// told apart in the tree.
    /// </summary>
    protected override object ReduceValueExpressionA(IEnumerable<ParseItem> tokens)
    {
        return new ValueExpression2((ScriptNode)tokens.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceValueExpressionB(IEnumerable<ParseItem> tokens)
    {
        return new ValueExpression2((ScriptNode)tokens.ElementAtOrDefault(1).Value);
    }

    /// <summary>
    /// Reads items 1 and 3; items 0 and 2 are tokens.
    /// </summary>
    protected override object ReduceBinaryExpression(IEnumerable<ParseItem> tokens)
    {
        return new BinaryExpression((ValueExpression2)tokens.ElementAtOrDefault(1).Value, (TermExpression)tokens.ElementAtOrDefault(3).Value);
    }

    /// <summary>
    /// Reads item 2 only, after two leading tokens.
    /// </summary>
    protected override object ReduceJoinClause(IEnumerable<ParseItem> tokens)
    {
        return new JoinClause((TextNotice)tokens.ElementAtOrDefault(2).Value);
    }

    protected override object ReducePassFirstP(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceNullK(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    /// <summary>
    /// Reads the third item; the values of the first two are dropped.
    /// </summary>
    protected override object ReducePassThirdA(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(2).Value;
    }

    protected override object ReduceSelectList(IEnumerable<ParseItem> tokens)
    {
        return ScriptNodeList<SelectStatement>.Consolidate(tokens);
    }

    protected override object ReduceTableDefinition(IEnumerable<ParseItem> tokens)
    {
        return new TableDefinition((SelectStatement)tokens.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceColumnDefinitionSingle(IEnumerable<ParseItem> tokens)
    {
        return new ColumnDefinition((ColumnItem)tokens.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceColumnItemList(IEnumerable<ParseItem> tokens)
    {
        return ScriptNodeList<ColumnItem>.Consolidate(tokens);
    }

    protected override object ReduceNullL(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    /// <summary>
    /// Items 0, 2, 3 and 4 map to the four constructor arguments; item 1 is a token.
    /// </summary>
    protected override object ReduceSelectStatement(IEnumerable<ParseItem> tokens)
    {
        return new SelectStatement((TextNotice)tokens.ElementAtOrDefault(0).Value, (TableIdentifier)tokens.ElementAtOrDefault(2).Value, (ColumnConstraint)tokens.ElementAtOrDefault(3).Value, (ColumnDefinition)tokens.ElementAtOrDefault(4).Value);
    }

    protected override object ReduceNullM(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object ReducePassSecondI(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(1).Value;
    }

    protected override object ReducePassFirstQ(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstR(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstS(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstT(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstU(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstV(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstW(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstX(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassThirdB(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(2).Value;
    }

    /// <summary>
    /// Returns a fresh EmptyClause instead of null, so the slot holds an object.
    /// ReduceEmptyExpression and ReduceNullValue follow the same pattern.
    /// </summary>
    protected override object ReduceEmptyClause(IEnumerable<ParseItem> tokens)
    {
        return new EmptyClause();
    }

    /// <summary>
    /// The three period rules share item 1 as the projection and differ only in the PeriodKind each
    /// one passes.
    /// </summary>
    protected override object ReducePeriodYearToDate(IEnumerable<ParseItem> tokens)
    {
        return new PeriodFilter(PeriodKind.YTD, (ColumnProjection)tokens.ElementAtOrDefault(1).Value);
    }

    protected override object ReducePeriodQuarterToDate(IEnumerable<ParseItem> tokens)
    {
        return new PeriodFilter(PeriodKind.QTD, (ColumnProjection)tokens.ElementAtOrDefault(1).Value);
    }

    protected override object ReducePeriodMonthToDate(IEnumerable<ParseItem> tokens)
    {
        return new PeriodFilter(PeriodKind.MTD, (ColumnProjection)tokens.ElementAtOrDefault(1).Value);
    }

    /// <summary>
    /// The aggregate and group rules both read item 2, after two leading tokens.
    /// </summary>
    protected override object ReduceAggregateItem(IEnumerable<ParseItem> tokens)
    {
        return new AggregateItem((ColumnConstraint)tokens.ElementAtOrDefault(2).Value);
    }

    protected override object ReduceGroupItem(IEnumerable<ParseItem> tokens)
    {
        return new GroupItem((TextNotice)tokens.ElementAtOrDefault(2).Value);
    }

    protected override object ReducePassFirstY(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReducePassFirstZ(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    protected override object ReduceHavingClause(IEnumerable<ParseItem> tokens)
    {
        return new HavingClause((HavingTerm)tokens.ElementAtOrDefault(0).Value);
    }

    protected override object ReduceHavingTermList(IEnumerable<ParseItem> tokens)
    {
        return ScriptNodeList<HavingTerm>.Consolidate(tokens);
    }

    protected override object ReduceNullN(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object ReducePassThirdC(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(2).Value;
    }

    /// <summary>
    /// Reads the nested statement at item 2.
    /// </summary>
    protected override object ReduceSubqueryExpression(IEnumerable<ParseItem> tokens)
    {
        return new SubqueryExpression((SelectStm)tokens.ElementAtOrDefault(2).Value);
    }

    protected override object ReduceEmptyExpression(IEnumerable<ParseItem> tokens)
    {
        return new EmptyExpression();
    }

    /// <summary>
    /// Reads item 1; item 0 is a token.
    /// </summary>
    protected override object ReduceFunctionCall(IEnumerable<ParseItem> tokens)
    {
        return new FunctionCall((CompositePredicate)tokens.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceStringValue(IEnumerable<ParseItem> tokens)
    {
        return new StringValue(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
    }

    /// <summary>
    /// Every occurrence of the Messages.cqf text is removed from the raw token, not only
    /// occurrences at the ends, before the value is built.
    /// </summary>
    protected override object ReduceCleanedStringValue(IEnumerable<ParseItem> tokens)
    {
        return new CleanedStringValue(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw).Replace(Messages.cqf(-594375777), string.Empty));
    }

    /// <summary>
    /// The raw token is converted to decimal first. Convert.ToInt32 then rounds to the nearest
    /// integer with halves to even, so 2.5 gives 2 and 3.5 gives 4. Values outside the Int32 range
    /// throw OverflowException. If Raw is a string, it is parsed with the current culture.
    /// </summary>
    protected override object ReduceIntegerValue(IEnumerable<ParseItem> tokens)
    {
        decimal value = Convert.ToDecimal(RuntimeHelpers.GetObjectValue(tokens.ElementAtOrDefault(0).Raw));
        return new IntegerValue(Convert.ToInt32(value));
    }

    /// <summary>
    /// Item 0 is the sign token. The number at item 1 is negated as a decimal before narrowing, so
    /// 2147483648 becomes -2147483648 and fits Int32, while the same digits overflow in
    /// ReduceIntegerValue.
    /// </summary>
    protected override object ReduceNegativeIntegerValue(IEnumerable<ParseItem> tokens)
    {
        decimal value = Convert.ToDecimal(RuntimeHelpers.GetObjectValue(tokens.ElementAtOrDefault(1).Raw));
        return new IntegerValue(Convert.ToInt32(decimal.Negate(value)));
    }

    /// <summary>
    /// Parses with the invariant culture, so 1.5 reads the same under any locale, and throws
    /// FormatException on text that double.Parse rejects. The parsed value is negated, and the kept
    /// text is the raw digits with a Messages.cqf prefix put in front.
    /// </summary>
    protected override object ReduceNegativeDoubleValue(IEnumerable<ParseItem> tokens)
    {
        double result;
        string str = Conversions.ToString(tokens.ElementAtOrDefault(1).Raw);
        result = double.Parse(str, System.Globalization.CultureInfo.InvariantCulture);
        return new DoubleValue(-result, Messages.cqf(-594375788) + str);
    }

    protected override object ReduceNullValue(IEnumerable<ParseItem> tokens)
    {
        return new NullValue();
    }

    /// <summary>
    /// Keeps the raw text beside the parsed double. A token 1.50, for example, gives the value 1.5
    /// and the text 1.50.
    /// </summary>
    protected override object ReduceDoubleValue(IEnumerable<ParseItem> tokens)
    {
        double result;
        string str = Conversions.ToString(tokens.ElementAtOrDefault(0).Raw);
        result = double.Parse(str, System.Globalization.CultureInfo.InvariantCulture);
        return new DoubleValue(result, str);
    }

    protected override object ReducePassFirstAa(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    /// <summary>
    /// Raw token text, unreduced.
    /// </summary>
    protected override object ReduceNameValue(IEnumerable<ParseItem> tokens)
    {
        return new NameValue(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
    }

    /// <summary>
    /// Strips at most one copy of a delimiter text from each end, then replaces every occurrence of
    /// a second text with that delimiter. The order matters: a delimiter produced by the replace is
    /// never stripped. Writing D for the delimiter and E for the second text, DaEbD becomes aEbD,
    /// then aEb, then aDb.
    /// </summary>
    protected override object ReduceSmtpAddress(IEnumerable<ParseItem> tokens)
    {
        string str = Conversions.ToString(tokens.ElementAtOrDefault(0).Raw);
        if (str.StartsWith(Messages.cqf(-594375796)))
        {
            str = str.Substring(1);
        }

        if (str.EndsWith(Messages.cqf(-594375796)))
        {
            str = str.Substring(0, checked(str.Length - 1));
        }

        str = str.Replace(Messages.cqf(-594375804), Messages.cqf(-594375796));
        return new JoinClause2(str);
    }

    protected override object ReduceSmtpAddressItem(IEnumerable<ParseItem> tokens)
    {
        return new SmtpAddress(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
    }

    /// <summary>
    /// Reads items 2 and 5; the other positions are tokens.
    /// </summary>
    protected override object ReduceSmptAccount(IEnumerable<ParseItem> tokens)
    {
        return new SmptAccount((SmtpAddress)tokens.ElementAtOrDefault(2).Value, (DataSourceDefinition)tokens.ElementAtOrDefault(5).Value);
    }

    protected override object ReduceNullO(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object ReducePassFirstAb(IEnumerable<ParseItem> tokens)
    {
        return tokens.ElementAtOrDefault(0).Value;
    }

    /// <summary>
    /// This rule and ReduceUnaryExpression both read the inner JoinClause2 at item 1, after the
    /// leading token.
    /// </summary>
    protected override object ReduceParenExpression(IEnumerable<ParseItem> tokens)
    {
        return new ParenExpression((JoinClause2)tokens.ElementAtOrDefault(1).Value);
    }

    protected override object ReduceUnaryExpression(IEnumerable<ParseItem> tokens)
    {
        return new UnaryExpression((JoinClause2)tokens.ElementAtOrDefault(1).Value);
    }

    /// <summary>
    /// Raw token text, unreduced, as for the other literal rules.
    /// </summary>
    protected override object ReduceQuotedValue(IEnumerable<ParseItem> tokens)
    {
        return new TextNode2(Conversions.ToString(tokens.ElementAtOrDefault(0).Raw));
    }
}
