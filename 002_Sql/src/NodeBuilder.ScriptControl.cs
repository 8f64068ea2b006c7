/*
 * Turns each matched grammar rule into a value for the script syntax tree. Every method receives
 * the rule's symbols in order and reads the ones it needs by position with ElementAtOrDefault.
 * Name-like rules take the raw token through Text. Composite rules take values that earlier
 * reductions produced through GetValue, so nodes are built bottom-up from the results of the other
 * methods here. For example, the period, load-mode and flag methods return boxed enums or booleans
 * that PeriodExpression, LoadStatement and TryBlockNode later unwrap. Optional parts come back as
 * null, an empty string or an empty list, so receiving constructors must accept those.
 */
#region Using directives
using System.Collections.Generic;
using System.Linq;
using Microsoft.VisualBasic.CompilerServices;
#endregion

internal sealed partial class NodeBuilder : NodeVisitor {

    /// <summary>
    /// Does not build a new node: it takes the statement node already produced for symbol 0,
    /// attaches the argument from symbol 2 and returns that same instance. Anything else holding a
    /// reference to that node sees the change. Symbol 1 is not read.
    /// </summary>
    protected object CreateArgumentAssignment(IEnumerable<ParseItem> _symbols) {
        EmptyStatementNode stm = (EmptyStatementNode)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue();
        stm.SetArgument((EmptyArgumentNode)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
        return stm;
    }

    /// <summary>
    /// Uses the raw token text of symbol 0 rather than a reduced value, as every single-name method
    /// in this class does.
    /// </summary>
    protected object CreateAltName(IEnumerable<ParseItem> _symbols) {
        return new AltNode(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    /// <summary>
    /// Symbols 3 and 5 feed the constructor. The enabled flag comes from symbol 2, which is a boxed
    /// boolean from one of the flag methods, and it is applied after construction. Symbols 0, 1 and
    /// 4 are not read.
    /// </summary>
    protected object CreateTryBlock(IEnumerable<ParseItem> _symbols) {
        TryBlockNode tryblk = new TryBlockNode((BlockIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue(), (HandlerIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 5).GetValue());
        // Conversions.ToBoolean accepts the boxed bool as well as other convertible values such as
        // strings, so symbol 2 need not be typed exactly as bool.
        tryblk.SetEnabled(Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue()));
        return tryblk;
    }

    /// <summary>
    /// Symbols 0 and 1 are converted to strings and symbol 2 is cast to the statement node. The
    /// three symbols map in order onto the constructor's parameters.
    /// </summary>
    protected object CreateKeywordClause(IEnumerable<ParseItem> _symbols) {
        return new KeywordClause(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue()), Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue()), (EmptyStatementNode)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
    }

    /// <summary>
    /// The header text is a fixed message looked up by key, the same key CreateFooter uses. The
    /// statement at symbol 3 shifts the table, argument clause and flag to symbols 6, 7 and 8,
    /// three places later than in CreateFooter.
    /// </summary>
    protected object CreateFooterWithStatement(IEnumerable<ParseItem> _symbols) {
        return new ScriptFooter(Messages.GetString(-594376019), (EmptyStatementNode)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue(), (TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 6).GetValue(), (ArgumentClause)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 7).GetValue(), Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 8).GetValue()));
    }

    /// <summary>
    /// Same shape as CreateFooterWithStatement, but null takes the statement's place. The table,
    /// arguments and flag are read from symbols 3, 4 and 5.
    /// </summary>
    protected object CreateFooter(IEnumerable<ParseItem> _symbols) {
        return new ScriptFooter(Messages.GetString(-594376019), null, (TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue(), (ArgumentClause)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 4).GetValue(), Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 5).GetValue()));
    }

    /// <summary>
    /// Passes an empty name instead of the looked-up text and no statement. The rule is shorter, so
    /// the table, arguments and flag sit at symbols 1, 2 and 3.
    /// </summary>
    protected object CreateAnonymousFooter(IEnumerable<ParseItem> _symbols) {
        return new ScriptFooter(string.Empty, null, (TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue(), (ArgumentClause)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue(), Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue()));
    }

    /// <summary>
    /// Wraps the column expression at symbol 1. Symbol 0 is not read.
    /// </summary>
    protected object CreateValueExpression(IEnumerable<ParseItem> _symbols) {
        ColumnExpression expr = (ColumnExpression)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue();
        return new ValueExpression(expr);
    }

    /// <summary>
    /// Produces an argument clause whose expression list is null. This differs from CreateArguments
    /// given an empty list, so consumers may see either form for "no arguments".
    /// </summary>
    protected object CreateEmptyArguments(IEnumerable<ParseItem> _symbols) {
        return new ArgumentClause(null);
    }

    /// <summary>
    /// Symbol 1 is the list produced by one of the expression-list methods. That can be null when
    /// CreateNoExpressionList matched, or a fresh empty list from CreateEmptyExpressionList or
    /// CreateBlankExpressionList.
    /// </summary>
    protected object CreateArguments(IEnumerable<ParseItem> _symbols) {
        return new ArgumentClause((ExpressionList)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    /// <summary>
    /// Mirrors CreateTryBlock, with the same symbol positions for the block and the enabled flag.
    /// The handler argument is always null.
    /// </summary>
    protected object CreateTryBlockWithoutHandler(IEnumerable<ParseItem> _symbols) {
        TryBlockNode tryblk = new TryBlockNode((BlockIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue(), null);
        tryblk.SetEnabled(Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue()));
        return tryblk;
    }

    /// <summary>
    /// Pairs the projection at symbol 0 with the string form of symbol 1's value. The result is
    /// what CreateArgumentAssignment later attaches to a statement.
    /// </summary>
    protected object CreateArgument(IEnumerable<ParseItem> _symbols) {
        return new EmptyArgumentNode((ColumnProjection)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue(), Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue()));
    }

    protected object CreateBlockIdentifier(IEnumerable<ParseItem> _symbols) {
        return new BlockIdentifier(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    /// <summary>
    /// Only symbol 2, the join clause, is kept. Symbols 0 and 1 are not read.
    /// </summary>
    protected object CreateJoin(IEnumerable<ParseItem> _symbols) {
        return new JoinNode((JoinClause2)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
    }

    /// <summary>
    /// Symbol 3 is one of the SchemaReference values built by the CreateSchema methods, or whatever
    /// value that symbol carries.
    /// </summary>
    protected object CreateTableReference(IEnumerable<ParseItem> _symbols) {
        return new TableReferenceNode((TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue(), (SchemaReference)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue());
    }

    /// <summary>
    /// Each CreateSchema method starts a fresh SchemaReference and fills only the members its rule
    /// supplies, leaving the rest at their defaults. Here the object at symbol 2 is set first and
    /// then the flag from symbol 1. The flag is a boxed boolean, and Conversions.ToBoolean turns it
    /// back into bool.
    /// </summary>
    protected object CreateSchemaIdentifier(IEnumerable<ParseItem> _symbols) {
        SchemaReference sref = new SchemaReference();
        sref.Identifier2((ObjectNode)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
        sref.Negated2(Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue()));
        return sref;
    }

    /// <summary>
    /// Sets a target expression from symbol 1 and an operand projection from symbol 3. No flag is
    /// read for this form.
    /// </summary>
    protected object CreateSchemaTarget(IEnumerable<ParseItem> _symbols) {
        SchemaReference sref = new SchemaReference();
        sref.Target2((ValueExpression)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
        sref.Operand2((ColumnProjection)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue());
        return sref;
    }

    /// <summary>
    /// Sets only the expression member, from the table descriptor at symbol 2.
    /// </summary>
    protected object CreateSchemaExpression(IEnumerable<ParseItem> _symbols) {
        SchemaReference sref = new SchemaReference();
        sref.Expression2((TableDescriptorNode)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
        return sref;
    }

    /// <summary>
    /// Shares the qualified flag at symbol 2 with CreateSchemaText. The two differ only in whether
    /// symbol 3 is a projection or an alternate name.
    /// </summary>
    protected object CreateSchemaQuery(IEnumerable<ParseItem> _symbols) {
        SchemaReference sref = new SchemaReference();
        sref.Query2((ColumnProjection)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue());
        sref.Qualified2(Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue()));
        return sref;
    }

    protected object CreateSchemaText(IEnumerable<ParseItem> _symbols) {
        SchemaReference sref = new SchemaReference();
        sref.Text2((AltNode)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue());
        sref.Qualified2(Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue()));
        return sref;
    }

    /// <summary>
    /// Wraps the table identifier at symbol 2. Symbols 0 and 1 are not read.
    /// </summary>
    protected object CreateTableSelector(IEnumerable<ParseItem> _symbols) {
        return new TableSelector((TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
    }

    /// <summary>
    /// Symbol 0 holds the boxed PeriodKind returned by one of the CreatePeriod methods.
    /// Conversions.ToInteger converts it to its underlying number and the cast restores the enum.
    /// For example, a boxed PeriodKind.YTD becomes its integer and then YTD again. Symbol 2
    /// supplies the expression.
    /// </summary>
    protected object CreatePeriodExpression(IEnumerable<ParseItem> _symbols) {
        return new PeriodExpression((PeriodKind)Conversions.ToInteger(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue()), (ColumnExpression)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
    }

    /// <summary>
    /// The period-kind methods ignore their symbols and return a constant enum value boxed as
    /// object. That value becomes symbol 0 of the period expression rule.
    /// </summary>
    protected object CreatePeriodQtd(IEnumerable<ParseItem> _symbols) {
        return PeriodKind.QTD;
    }

    protected object CreatePeriodTd(IEnumerable<ParseItem> _symbols) {
        return PeriodKind.TD;
    }

    protected object CreatePeriodYtd(IEnumerable<ParseItem> _symbols) {
        return PeriodKind.YTD;
    }

    protected object CreatePeriodMtd(IEnumerable<ParseItem> _symbols) {
        return PeriodKind.MTD;
    }

    /// <summary>
    /// Reads four of at least twelve symbols: the name at 3, columns at 6, the clause at 8 and the
    /// constraint at 11. The clause can be null when CreateEmptyClause matched.
    /// </summary>
    protected object CreateTempTableDeclaration(IEnumerable<ParseItem> _symbols) {
        return new TempTableDeclaration((TableNameNode)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue(), (ColumnDefinitionList)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 6).GetValue(), (Clause)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 8).GetValue(), (ColumnConstraint)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 11).GetValue());
    }

    /// <summary>
    /// Null stands for an absent clause, and the cast in CreateTempTableDeclaration passes it
    /// through as null.
    /// </summary>
    protected object CreateEmptyClause(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    protected object CreateTableName(IEnumerable<ParseItem> _symbols) {
        return new TableNameNode(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    /// <summary>
    /// Symbol 1 may be null when CreateNoOptionValue matched, so an OptionItem can carry no value.
    /// </summary>
    protected object CreateOptionItem(IEnumerable<ParseItem> _symbols) {
        return new OptionItem((ColumnProjection)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue(), (OptionValue)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    protected object CreateNoOptionValue(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    /// <summary>
    /// Keeps only the Message string of the notice at symbol 1, not the notice object itself.
    /// </summary>
    protected object CreateOptionValue(IEnumerable<ParseItem> _symbols) {
        TextNotice notice = (TextNotice)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue();
        return new OptionValue(notice.Message);
    }

    /// <summary>
    /// Starts a definition list from the single option item at symbol 0. Longer lists come from the
    /// list-building methods here.
    /// </summary>
    protected object CreateColumnDefinitionList(IEnumerable<ParseItem> _symbols) {
        return new ColumnDefinitionList((OptionItem)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue());
    }

    /// <summary>
    /// The whole symbol sequence is handed to FromTokens rather than read by position.
    /// </summary>
    protected object CreateOptionItemList(IEnumerable<ParseItem> _symbols) {
        return Sydadex.Sql.ScriptNodeList<OptionItem>.FromTokens(_symbols);
    }

    protected object CreateSqlElement(IEnumerable<ParseItem> _symbols) {
        return new SqlElement((ElementName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue());
    }

    /// <summary>
    /// The initializer at symbol 2 is read before the element is constructed, then assigned after.
    /// Symbol 1 is not read. Without a matching initializer the rule maps to CreateSqlElement
    /// instead, which leaves Initializer unset.
    /// </summary>
    protected object CreateSqlElementWithInitializer(IEnumerable<ParseItem> _symbols) {
        SqlElement elem;
        Sydadex.Sql.ScriptNode init = (Sydadex.Sql.ScriptNode)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue();
        elem = new SqlElement((ElementName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue());
        elem.Initializer = init;
        return elem;
    }

    protected object CreateDataSourceDefinition(IEnumerable<ParseItem> _symbols) {
        return new DataSourceDefinition((SqlElement)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue());
    }

    protected object CreateSqlElementList(IEnumerable<ParseItem> _symbols) {
        return Sydadex.Sql.ScriptNodeList<SqlElement>.FromTokens(_symbols);
    }

    protected object CreateElementName(IEnumerable<ParseItem> _symbols) {
        return new ElementName(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    /// <summary>
    /// Null marks an absent tag holder. CreateTagHolder covers the present case, with the
    /// definition at symbol 2.
    /// </summary>
    protected object CreateNoTagHolder(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    protected object CreateTagHolder(IEnumerable<ParseItem> _symbols) {
        return new TagHolder((DataSourceDefinition)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
    }

    /// <summary>
    /// The table identifier is at symbol 1 and the subquery scope at symbol 2. Symbol 0 is not
    /// read.
    /// </summary>
    protected object CreateScopedTable(IEnumerable<ParseItem> _symbols) {
        return new ScopedTable((TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue(), (SubqueryScope)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
    }

    /// <summary>
    /// Null marks a missing alias. CreateAlias wraps the alias name at symbol 1.
    /// </summary>
    protected object CreateNoAlias(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    protected object CreateAlias(IEnumerable<ParseItem> _symbols) {
        return new Alias2((AliasName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    protected object CreateAliasName(IEnumerable<ParseItem> _symbols) {
        return new AliasName(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    protected object CreatePrintStatement(IEnumerable<ParseItem> _symbols) {
        return new PrintStatement((ColumnExpression)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    /// <summary>
    /// The join-type methods ignore their symbols and return a boxed JoinType constant for a later
    /// rule to consume.
    /// </summary>
    protected object CreateJoinTypeNormal(IEnumerable<ParseItem> _symbols) {
        return JoinType.Normal;
    }

    protected object CreateJoinTypeStep(IEnumerable<ParseItem> _symbols) {
        return JoinType.Step;
    }

    protected object CreateJoinTypeCatch(IEnumerable<ParseItem> _symbols) {
        return JoinType.Catch;
    }

    protected object CreateJoinTypeTry(IEnumerable<ParseItem> _symbols) {
        return JoinType.Try;
    }

    protected object CreateNoJoinClause(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    /// <summary>
    /// Returns the child's value unchanged, so the rule adds no node of its own. The other
    /// PassThrough methods and CreateExpressionListItem work the same way.
    /// </summary>
    protected object CreateJoinClausePassThrough(IEnumerable<ParseItem> _symbols) {
        return System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue();
    }

    /// <summary>
    /// The symbol order is reversed relative to the constructor: the name is the raw text of symbol
    /// 2, while the clause comes from symbol 1.
    /// </summary>
    protected object CreateNamedJoin(IEnumerable<ParseItem> _symbols) {
        return new NamedJoin(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).Text), (JoinClause2)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    protected object CreateConditionFromStatements(IEnumerable<ParseItem> _symbols) {
        SqlStatementList stms = (SqlStatementList)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue();
        return new Condition(stms);
    }

    /// <summary>
    /// Builds the condition from the raw token text of symbol 0. CreateConditionFromLiteral does
    /// exactly the same, so both rules give identical nodes.
    /// </summary>
    protected object CreateConditionFromText(IEnumerable<ParseItem> _symbols) {
        string text = Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text);
        return new Condition(text);
    }

    protected object CreateConditionFromSelect(IEnumerable<ParseItem> _symbols) {
        AliasedSelect select = (AliasedSelect)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue();
        return new Condition(select);
    }

    protected object CreateConditionFromLiteral(IEnumerable<ParseItem> _symbols) {
        string text = Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text);
        return new Condition(text);
    }

    /// <summary>
    /// The flag at symbol 2 comes from CreateTableCommandFlagOff or CreateTableCommandFlagOn and is
    /// passed after the identifier at symbol 3.
    /// </summary>
    protected object CreateTableCommand(IEnumerable<ParseItem> _symbols) {
        return new TableCommand((TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue(), Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue()));
    }

    protected object CreateTableCommandFlagOff(IEnumerable<ParseItem> _symbols) {
        return false;
    }

    protected object CreateTableCommandFlagOn(IEnumerable<ParseItem> _symbols) {
        return true;
    }

    /// <summary>
    /// Takes the string form of symbol 1's reduced value, not its token text. CreateKeywordCommand
    /// reads the same position.
    /// </summary>
    protected object CreateKeywordStatement(IEnumerable<ParseItem> _symbols) {
        return new KeywordStatement(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue()));
    }

    protected object CreateKeywordCommand(IEnumerable<ParseItem> _symbols) {
        return new KeywordCommand(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue()));
    }

    /// <summary>
    /// The two transaction methods build the same node type. They differ only in the message key
    /// whose text is passed in, and neither reads its symbols.
    /// </summary>
    protected object CreateStartTransaction(IEnumerable<ParseItem> _symbols) {
        return new StartTransactionStm(Messages.GetString(-594375981));
    }

    protected object CreateBeginTransaction(IEnumerable<ParseItem> _symbols) {
        return new StartTransactionStm(Messages.GetString(-594375941));
    }

    protected object CreatePassThroughStatement(IEnumerable<ParseItem> _symbols) {
        return System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue();
    }

    protected object CreateNoStatement(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    /// <summary>
    /// The expression list sits at symbol 1 here but at symbol 2 in CreateExpressionGroup, because
    /// that rule has one more leading symbol.
    /// </summary>
    protected object CreateExpressionClause(IEnumerable<ParseItem> _symbols) {
        return new ExpressionClause((ExpressionList)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    protected object CreateExpressionGroup(IEnumerable<ParseItem> _symbols) {
        return new ExpressionGroup((ExpressionList)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
    }

    /// <summary>
    /// Returns an empty string rather than null, so the script-name symbol always carries a string.
    /// CreateScriptNameKeyword returns a looked-up message in the other case.
    /// </summary>
    protected object CreateNoScriptName(IEnumerable<ParseItem> _symbols) {
        return string.Empty;
    }

    protected object CreateScriptNameKeyword(IEnumerable<ParseItem> _symbols) {
        return Messages.GetString(-594375965);
    }

    protected object CreateLogRunExpression(IEnumerable<ParseItem> _symbols) {
        return new LogRun((Sydadex.Sql.Logger)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    /// <summary>
    /// The flag at symbol 0 becomes the constructor's last argument. The name is at 2, the source
    /// at 3, and the four sections at 5 through 8, while symbol 4 is not read. Any section may be
    /// null when its CreateNo method matched.
    /// </summary>
    protected object CreateLogger(IEnumerable<ParseItem> _symbols) {
        return new Sydadex.Sql.Logger((LogName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue(), (FromSelectNode)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue(), (LogSection)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 5).GetValue(), (LogSection)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 6).GetValue(), (LogSection)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 7).GetValue(), (LogSection)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 8).GetValue(), Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue()));
    }

    protected object CreateLogName(IEnumerable<ParseItem> _symbols) {
        return new LogName(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    protected object CreateNoGroupClause(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    /// <summary>
    /// Symbol 1 is the group's name and symbol 2 its expression list, which may be null.
    /// </summary>
    protected object CreateGroupClause(IEnumerable<ParseItem> _symbols) {
        return new GroupClause((LogName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue(), (ExpressionList)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
    }

    /// <summary>
    /// Each section method tags the statement list at symbol 1 with its own LogSectionKind. Each
    /// has a null-returning counterpart, except the finish section, whose counterpart is not among
    /// these methods.
    /// </summary>
    protected object CreateFinishSection(IEnumerable<ParseItem> _symbols) {
        return new LogSection(LogSectionKind.Finish, (SqlStatementList)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    protected object CreateStartSection(IEnumerable<ParseItem> _symbols) {
        return new LogSection(LogSectionKind.Start, (SqlStatementList)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    protected object CreateNoStartSection(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    protected object CreateFailureSection(IEnumerable<ParseItem> _symbols) {
        return new LogSection(LogSectionKind.Failure, (SqlStatementList)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    protected object CreateNoFailureSection(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    protected object CreateSuccessSection(IEnumerable<ParseItem> _symbols) {
        return new LogSection(LogSectionKind.Success, (SqlStatementList)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    protected object CreateNoSuccessSection(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    /// <summary>
    /// Returns null, whereas CreateEmptyExpressionList and CreateBlankExpressionList return a new
    /// empty list. Code reading an expression list must handle both forms.
    /// </summary>
    protected object CreateNoExpressionList(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    protected object CreateEmptyExpressionList(IEnumerable<ParseItem> _symbols) {
        return new ExpressionList();
    }

    /// <summary>
    /// Returns the list between the enclosing symbols at 0 and 2 unchanged.
    /// </summary>
    protected object CreateEnclosedExpressionList(IEnumerable<ParseItem> _symbols) {
        return System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue();
    }

    /// <summary>
    /// Unlike most absent cases here, this returns a real empty node rather than null.
    /// </summary>
    protected object CreateEmptyFromSelect(IEnumerable<ParseItem> _symbols) {
        return new FromSelectNode();
    }

    protected object CreateEnclosedFromSelect(IEnumerable<ParseItem> _symbols) {
        return System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue();
    }

    protected object CreateExpressionListItem(IEnumerable<ParseItem> _symbols) {
        return System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue();
    }

    protected object CreateBlankExpressionList(IEnumerable<ParseItem> _symbols) {
        return new ExpressionList();
    }

    /// <summary>
    /// The target is at 1, the statement at 3 and the select at 4. Symbols 0 and 2 are not read.
    /// </summary>
    protected object CreateAssignmentSelect(IEnumerable<ParseItem> _symbols) {
        return new AssignmentSelect((AssignmentTarget)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue(), (Sydadex.Sql.SqlStm)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue(), (AliasedSelect)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 4).GetValue());
    }

    protected object CreatePassThroughCondition(IEnumerable<ParseItem> _symbols) {
        return System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue();
    }

    protected object CreatePassThroughPredicate(IEnumerable<ParseItem> _symbols) {
        return System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue();
    }

    /// <summary>
    /// Operators.NotObject applies Visual Basic Not to the value at symbol 1. For a boxed Boolean
    /// this is logical negation, so true yields a flag holding false.
    /// </summary>
    protected object CreateNegatedFlag(IEnumerable<ParseItem> _symbols) {
        return new NegatableFlag(Conversions.ToBoolean(Operators.NotObject(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue())));
    }

    /// <summary>
    /// The negation flag at symbol 0 comes from CreatePredicateNegationOff or
    /// CreatePredicateNegationOn. The composite predicate follows at symbol 1.
    /// </summary>
    protected object CreatePredicateGroup(IEnumerable<ParseItem> _symbols) {
        return new PredicateGroup(Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue()), (CompositePredicate)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    protected object CreatePredicateNegationOff(IEnumerable<ParseItem> _symbols) {
        return false;
    }

    protected object CreatePredicateNegationOn(IEnumerable<ParseItem> _symbols) {
        return true;
    }

    protected object CreateNoConstraintClause(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    protected object CreateConstraintClause(IEnumerable<ParseItem> _symbols) {
        return new ConstraintClause((ColumnConstraint)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
    }

    protected object CreateObjectName(IEnumerable<ParseItem> _symbols) {
        return new ObjectName(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    protected object CreateDefaultModifier(IEnumerable<ParseItem> _symbols) {
        return string.Empty;
    }

    /// <summary>
    /// The three modifier methods return either an empty string or one of two looked-up messages,
    /// so the modifier symbol is never null.
    /// </summary>
    protected object CreateLeadingModifier(IEnumerable<ParseItem> _symbols) {
        return Messages.GetString(-594376050);
    }

    protected object CreateTrailingModifier(IEnumerable<ParseItem> _symbols) {
        return Messages.GetString(-594376002);
    }

    protected object CreateFirstOptionOff(IEnumerable<ParseItem> _symbols) {
        return false;
    }

    protected object CreateFirstOptionOn(IEnumerable<ParseItem> _symbols) {
        return true;
    }

    protected object CreateSecondOptionOff(IEnumerable<ParseItem> _symbols) {
        return false;
    }

    protected object CreateSecondOptionOn(IEnumerable<ParseItem> _symbols) {
        return true;
    }

    /// <summary>
    /// The name at 2 and the source at 4 are nodes. The string at 5 is converted from that symbol's
    /// reduced value.
    /// </summary>
    protected object CreateKeyDefinition(IEnumerable<ParseItem> _symbols) {
        return new KeyDefinition((SchemaObjectName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue(), (SourceName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 4).GetValue(), Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 5).GetValue()));
    }

    /// <summary>
    /// Constructor arguments do not follow symbol order. The object name at 6 comes first, then the
    /// flag at 2, the string at 3, the table at 8, the constraint at 10 and the clause at 12. The
    /// flags at 1 and 5 come last. The clause can be null when CreateNoConstraintClause matched.
    /// </summary>
    protected object CreateObjectDefinition(IEnumerable<ParseItem> _symbols) {
        return new ObjectDefinition((ObjectName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 6).GetValue(), Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue()), Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue()), (TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 8).GetValue(), (ColumnConstraint)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 10).GetValue(), (ConstraintClause)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 12).GetValue(), Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue()), Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 5).GetValue()));
    }

    protected object CreateSourceName(IEnumerable<ParseItem> _symbols) {
        return new SourceName(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    protected object CreateNoSuffix(IEnumerable<ParseItem> _symbols) {
        return string.Empty;
    }

    /// <summary>
    /// Uses the same message key as CreateTrailingText, so both return the same string.
    /// </summary>
    protected object CreateFirstSuffix(IEnumerable<ParseItem> _symbols) {
        return Messages.GetString(-594376175);
    }

    protected object CreateSecondSuffix(IEnumerable<ParseItem> _symbols) {
        return Messages.GetString(-594376177);
    }

    protected object CreateSchemaObjectName(IEnumerable<ParseItem> _symbols) {
        return new SchemaObjectName(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    /// <summary>
    /// The flag at symbol 2 comes from CreateBindingOff or CreateBindingOn and is passed last. The
    /// object name is at 3 and the table at 5.
    /// </summary>
    protected object CreateObjectTableBinding(IEnumerable<ParseItem> _symbols) {
        return new ObjectTableBinding((ObjectName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue(), (TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 5).GetValue(), Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue()));
    }

    protected object CreateBindingOff(IEnumerable<ParseItem> _symbols) {
        return false;
    }

    protected object CreateBindingOn(IEnumerable<ParseItem> _symbols) {
        return true;
    }

    /// <summary>
    /// Builds a group clause with no arguments, unlike CreateNoGroupClause, which returns null.
    /// </summary>
    protected object CreateEmptyGroupClause(IEnumerable<ParseItem> _symbols) {
        return new GroupClause();
    }

    /// <summary>
    /// The name at symbol 3 comes first and the flag at symbol 2 second.
    /// </summary>
    protected object CreateSchemaObjectStatement(IEnumerable<ParseItem> _symbols) {
        return new SchemaObjectStatement((SchemaObjectName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue(), Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue()));
    }

    protected object CreateSchemaObjectReference(IEnumerable<ParseItem> _symbols) {
        return new SchemaObjectReference((SchemaObjectName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 1).GetValue());
    }

    protected object CreateLimitSource(IEnumerable<ParseItem> _symbols) {
        return new LimitSource(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    protected object CreateHandlerIdentifier(IEnumerable<ParseItem> _symbols) {
        return new HandlerIdentifier(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    /// <summary>
    /// Symbol 0 is a boxed LoadMode from one of the three mode methods, unwrapped through ToInteger
    /// as in CreatePeriodExpression. Symbols 4, 6 and 7 supply the table, expression and mappings.
    /// </summary>
    protected object CreateLoadStatement(IEnumerable<ParseItem> _symbols) {
        return new LoadStatement((LoadMode)Conversions.ToInteger(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue()), (TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 4).GetValue(), (ColumnExpression)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 6).GetValue(), (ColumnMappingList)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 7).GetValue());
    }

    /// <summary>
    /// A mapping built from a name alone gets a null expression. CreateColumnMappingWithExpression
    /// takes the expression from symbol 2.
    /// </summary>
    protected object CreateColumnMapping(IEnumerable<ParseItem> _symbols) {
        return new ColumnMapping((MappingName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue(), null);
    }

    protected object CreateColumnMappingWithExpression(IEnumerable<ParseItem> _symbols) {
        return new ColumnMapping((MappingName)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue(), (ColumnExpression)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue());
    }

    /// <summary>
    /// Starts a mapping list from the single mapping at symbol 0. CreateColumnMappingListAppend
    /// extends one through FromTokens.
    /// </summary>
    protected object CreateColumnMappingList(IEnumerable<ParseItem> _symbols) {
        return new ColumnMappingList((ColumnMapping)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue());
    }

    protected object CreateColumnMappingListAppend(IEnumerable<ParseItem> _symbols) {
        return Sydadex.Sql.ScriptNodeList<ColumnMapping>.FromTokens(_symbols);
    }

    protected object CreateMappingName(IEnumerable<ParseItem> _symbols) {
        return new MappingName(Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).Text));
    }

    protected object CreateBulkInsertMode(IEnumerable<ParseItem> _symbols) {
        return LoadMode.BulkInsert;
    }

    protected object CreateDeleteAndBulkInsertMode(IEnumerable<ParseItem> _symbols) {
        return LoadMode.DeleteAndBulkInsert;
    }

    protected object CreateTruncateAndBulkInsertMode(IEnumerable<ParseItem> _symbols) {
        return LoadMode.TruncateAndBulkInsert;
    }

    /// <summary>
    /// Null means no load option. Otherwise CreateLoadOption returns symbol 2's value unchanged.
    /// </summary>
    protected object CreateNoLoadOption(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    protected object CreateLoadOption(IEnumerable<ParseItem> _symbols) {
        return System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue();
    }

    /// <summary>
    /// Symbol 3 is the export format, which can be null from CreateNoExportFormat or a looked-up
    /// message. Symbol 4 is the flag from the export flag methods.
    /// </summary>
    protected object CreateTableExport(IEnumerable<ParseItem> _symbols) {
        return new TableExport((TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 2).GetValue(), Conversions.ToString(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 3).GetValue()), Conversions.ToBoolean(System.Linq.Enumerable.ElementAtOrDefault(_symbols, 4).GetValue()));
    }

    /// <summary>
    /// Returns null rather than an empty string, so TableExport receives whatever
    /// Conversions.ToString yields for null.
    /// </summary>
    protected object CreateNoExportFormat(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    protected object CreateFirstExportFormat(IEnumerable<ParseItem> _symbols) {
        return Messages.GetString(-594376188);
    }

    protected object CreateSecondExportFormat(IEnumerable<ParseItem> _symbols) {
        return Messages.GetString(-594376139);
    }

    protected object CreateExportFlagOn(IEnumerable<ParseItem> _symbols) {
        return true;
    }

    protected object CreateExportFlagOff(IEnumerable<ParseItem> _symbols) {
        return false;
    }

    protected object CreatePassThroughSource(IEnumerable<ParseItem> _symbols) {
        return System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue();
    }

    protected object CreatePassThroughTarget(IEnumerable<ParseItem> _symbols) {
        return System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue();
    }

    /// <summary>
    /// Wraps the table identifier at symbol 0.
    /// </summary>
    protected object CreateSourceKind(IEnumerable<ParseItem> _symbols) {
        return new SourceKind((TableIdentifier)System.Linq.Enumerable.ElementAtOrDefault(_symbols, 0).GetValue());
    }

    protected object CreateTableIdentifierList(IEnumerable<ParseItem> _symbols) {
        return Sydadex.Sql.ScriptNodeList<TableIdentifier>.FromTokens(_symbols);
    }

    /// <summary>
    /// Returns null for a missing trailing text. When present it returns the same message as
    /// CreateFirstSuffix.
    /// </summary>
    protected object CreateNoTrailingText(IEnumerable<ParseItem> _symbols) {
        return null;
    }

    protected object CreateTrailingText(IEnumerable<ParseItem> _symbols) {
        return Messages.GetString(-594376175);
    }
}
