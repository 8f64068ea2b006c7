/*
 * Turns the rule reductions of a table-driven SQL parser into syntax-tree objects. ParseScript
 * runs the parse loop. It pushes each reduction's value onto the current stack, stamps statements
 * with their position, and stops on accept or on any error, leaving a message in Sb. Each
 * protected override receives the items of one grammar rule in rule order and returns the node for
 * that rule. It reads an item's Value for nodes built by earlier reductions, or its Token for raw
 * lexer text, always at fixed positions, so changing a rule's layout means changing the indexes
 * here. The parse table is a static field read once and shared by every instance.
 */
#nullable disable
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using Microsoft.VisualBasic;

using Sydadex.Sql;

/// <summary>
/// Define la gramática del lenguaje de SQL
/// </summary>
sealed partial class NodeBuilder : NodeVisitor
{

	/// <summary>
	/// Initialized once, when the type is first used, from a resource embedded in this assembly,
	/// and shared by both constructors. If the resource is absent, GetManifestResourceStream
	/// returns null, BinaryReader throws, and the type initializer fails, so no NodeBuilder can be
	/// created after that.
	/// </summary>
	static BinaryTableReader parseTable = new BinaryTableReader(new BinaryReader(Assembly.GetExecutingAssembly().GetManifestResourceStream("Sydadex.Sql.SQLC4.cgt")));
    /// <summary>
	/// Constructor que toma la cadena de texto que contiene las sentencias a evaluar
	/// </summary>
	/// <param name="strStm">Contenido del archivo a evaluar</param>
	public NodeBuilder(string strStm) : base(new LexerInput(strStm), parseTable)
    {
    }

    /// <summary>
	/// Constructor que toma los archivos que contienen las sentencias a evaluar
	/// </summary>
	/// <param name="Archivo">Entrada del lexer</param>
	public NodeBuilder(IEnumerable<FileInfo> Archivo) : base(new LexerInput(Archivo), parseTable)
    {
    }

    /// <summary>
    /// Passes the first item's built value up unchanged, for rules whose node is simply their first
    /// child.
    /// </summary>
    protected override object ReturnFirst(IEnumerable<ParseItem> tokens)
    {

        return Enumerable.ElementAtOrDefault(tokens, 0).Value;
    }

    /// <summary>
    /// The value at position 0 becomes an ExecuteAction with OmitirKeyWordExecute set to true. It
    /// is returned inside a one-statement list so it fits wherever other statements are collected.
    /// </summary>
    protected override object BuildExecute(IEnumerable<ParseItem> tokens)
    {
        ExecuteAction objExecute = new ExecuteAction((PropertyValueMapper)Enumerable.ElementAtOrDefault(tokens, 0).Value);
        objExecute.OmitirKeyWordExecute = true;
        return new SqlStatementList(objExecute);
    }

    protected override object BuildScriptList(IEnumerable<ParseItem> tokens)
    {

        // Merges the rule's items into one statement list through ScriptNodeList.Consolidate.
        return ScriptNodeList<SqlStm>.Consolidate(tokens);
    }

    protected override object BuildStatement(IEnumerable<ParseItem> tokens)
    {

        // Wraps the single statement at position 0 in a list, matching the shape BuildExecute and
        // BuildScriptList return.
        return new SqlStatementList((SqlStm)Enumerable.ElementAtOrDefault(tokens, 0).Value);
    }

    /// <summary>
    /// Runs the parse to its end and returns the last state seen: Accept on success, the error kind
    /// that stopped it, or ParseState.None when a comment token arrives while no error is recorded.
    /// Error text is left in Sb for the caller to read after the call.
    /// </summary>
    public ParseState ParseScript()
	{
		// Sb is replaced on every call, so any message from an earlier parse is gone before the
		// first token is read.
		Sb = new StringBuilder();
		// Reads the first token before the loop starts asking ProcesarToken for states.
		GetNextToken(false);
		bool boolEndGram = false;
		ParseState enmToken = default(ParseState);
		while (!boolEndGram)
		{
			enmToken = ProcesarToken();
			switch (enmToken)
			{
				case ParseState.TokenRead:
					// CompareString with false compares ordinally and case-sensitively. Only a
					// symbol named exactly Comment avoids being recorded in Error, and a later
					// SyntaxError uses that recorded row to name the symbol in its message.
					if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(StateRow.Symbol.Name, "Comment", false) != 0)
					{
						Error = StateRow;
					}
					else if (Error is null)
					{
						// A comment read while no error is pending ends the parse here with
						// ParseState.None, so no later input is processed.
						return ParseState.None;
					}
					break;
				case ParseState.Reduction:
					// The built value goes onto the current stack, where later reductions read it
					// back as an item's Value. GetObjectValue copies boxed value types, so two
					// stack entries never share one box.
					Current.Stack.Push(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(ReadValue(Current)));
					// Only statements get a location. It is set once, from the reduction's token
					// info, and a Location already present on the object is kept.
					if ((Current.Token.Value is SqlStm))
					{
						SqlStm obj = (SqlStm)Current.Token.Value;
						if ((obj.Location is null))
						{
							obj.Location = Current.TokenInfo;
						}
					}
					break;
				case ParseState.Accept:
					boolEndGram = true;
					break;
				// A shift needs no work here; the loop just asks for the next state.
				case ParseState.Shift:

					break;
				case ParseState.GrammarMismatch:
					// The loop ends and the caller sees GrammarMismatch as the returned state
					// along with this text in Sb.
					Sb.Append("El texto leído no coincide con la gramática esperada");
					boolEndGram = true;
					break;
				case ParseState.SyntaxError:
					// With no recorded row there is no symbol to name, so only the generic message
					// is written.
					if (Error is null)
					{
						Sb.Append("HUBO UN ERROR GRAMATICAL QUE LE IMPIDIÓ AL PARSER RECUPERARSE Y CONTINUAR EVALUANDO, NORMALMENTE ESTO OCURRE POR COMENTARIOS MAL BALANCEADOS.");
					}
					else
					{
						// The line number comes from Reader at the moment the error is reported,
						// and the symbol text comes from the row recorded when the non-comment
						// token was read.
						Sb.Append("HUBO UN ERROR GRAMATICAL DE LA LÍNEA ").Append(Reader.LineNumber).Append(": ").Append(Error.MessageSymbol.ToString()).Append("\r\nIMPOSIBLE RECUPERARSE Y CONTINUAR EVALUANDO, NORMALMENTE ESTO OCURRE POR COMENTARIOS MAL BALANCEADOS.");
					}
					boolEndGram = true;
					break;
				case ParseState.LexicalError:
					Sb.Append("ERROR LÉXICO!\r\n");
					boolEndGram = true;
					break;
				case ParseState.InternalError:
					Sb.Append("ERROR INTERNO, NO HAY REGLAS DISPONIBLES PARA ACEPTAR EL SIGUIENTE TOKEN.\r\nEL COMPILADOR PROBABLEMENTE ESTÁ MAL CONFIGURADO O LA GRAMÁTICA MAL CONSTRUIDA.\r\nLE SUGERIMOS VALIDAR QUE LA DEFINICIÓN DE LA GRAMÁTICA CORRESPONDA CON LOS VALORES DE LA TABLA.");
					boolEndGram = true;
					break;
			}
		}
		// After an error this is the error kind; after a normal end it is Accept.
		return enmToken;
	}

    protected override object BuildLimit(IEnumerable<ParseItem> tokens)
    {
        // Builds a limit from the source at position 0 alone, leaving count and offset to
        // LimitClause's one-argument constructor.
        return new LimitClause((LimitSource)Enumerable.ElementAtOrDefault(tokens, 0).Value);
    }

    protected override object BuildLimitOffset(IEnumerable<ParseItem> tokens)
    {

        // Offset and count come from the raw Token text at positions 2 and 4, and positions 1 and
        // 3 are not read. Convert.ToInt32 gives 0 for a null token and throws on non-numeric text
        // or on values outside the Int32 range. For example, the texts 10 and 20 become the
        // arguments 10 and 20, in that order.
        return new LimitClause((LimitSource)Enumerable.ElementAtOrDefault(tokens, 0).Value, Convert.ToInt32(Enumerable.ElementAtOrDefault(tokens, 2).Token), Convert.ToInt32(Enumerable.ElementAtOrDefault(tokens, 4).Token));
    }

    protected override object BuildLimitCount(IEnumerable<ParseItem> tokens)
    {
        // Same as BuildLimitOffset but with only one number, taken from the Token at position 2.
        return new LimitClause((LimitSource)Enumerable.ElementAtOrDefault(tokens, 0).Value, Convert.ToInt32(Enumerable.ElementAtOrDefault(tokens, 2).Token));
    }

    protected override object BuildLimitAll(IEnumerable<ParseItem> tokens)
    {
        // Uses int.MaxValue as the count, so this form never cuts rows below the Int32 range.
        return new LimitClause((LimitSource)Enumerable.ElementAtOrDefault(tokens, 0).Value, int.MaxValue);
    }

    protected override object ReturnLiteralText1(IEnumerable<ParseItem> tokens)
    {
        // Returns a fixed text from Messages; the rule's items are ignored.
        return Messages.GetString(-594365200);
    }

    protected override object ReturnLiteralText2(IEnumerable<ParseItem> tokens)
    {
        // Returns a different fixed text from Messages; the rule's items are ignored.
        return Messages.GetString(-594369533);
    }

    protected override object BuildAliasedSelect(IEnumerable<ParseItem> tokens)
    {
        // No new node is made. The AliasedSelect already built at position 2 is given the select
        // from position 0 and the alias text from position 1, then returned, so that same object
        // is what reaches the tree.
        AliasedSelect objDirective = (AliasedSelect)Enumerable.ElementAtOrDefault(tokens, 2).Value;
        objDirective.Ejecutar((SelectStm)Enumerable.ElementAtOrDefault(tokens, 0).Value, Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Enumerable.ElementAtOrDefault(tokens, 1).Value));
        return objDirective;
    }

    protected override object BuildSelectWrapper(IEnumerable<ParseItem> tokens)
    {
        // Wraps the select at position 0 with no alias text.
        return new AliasedSelect((SelectStm)Enumerable.ElementAtOrDefault(tokens, 0).Value);
    }

    protected override object BuildSelectFromSource(IEnumerable<ParseItem> tokens)
    {
        RefList objRefList;
        // A single table at position 2 becomes a one-entry RefList, then a StatementBlock, then an
        // ItemWrapper. This way it reaches SelectStm through the same IScriptLines argument the
        // multi-source forms use.
        NamedTable objTable = (NamedTable)Enumerable.ElementAtOrDefault(tokens, 2).Value;
        objRefList = new RefList(objTable);

        StatementBlock objBlock = new StatementBlock(objRefList);
        return new SelectStm((ColumnSelection)Enumerable.ElementAtOrDefault(tokens, 0).Value, (IScriptLines)new ItemWrapper(objBlock));
    }

    protected override object BuildFullSelect(IEnumerable<ParseItem> tokens)
    {
        // Reads the columns at 0, then positions 2 through 7 in a fixed order: table, joins,
        // scope, key list, group, item wrapper. Position 1 is not read. Each value is cast to the
        // type the constructor expects, so a rule that puts a different node type at one of these
        // slots fails with a cast error.
        return new SelectStm((ColumnSelection)Enumerable.ElementAtOrDefault(tokens, 0).Value, (NamedTable)Enumerable.ElementAtOrDefault(tokens, 2).Value, (SelectJoins)Enumerable.ElementAtOrDefault(tokens, 3).Value, (SubqueryScope)Enumerable.ElementAtOrDefault(tokens, 4).Value, (KeyColumnList)Enumerable.ElementAtOrDefault(tokens, 5).Value, (GroupNode)Enumerable.ElementAtOrDefault(tokens, 6).Value, (ItemWrapper2)Enumerable.ElementAtOrDefault(tokens, 7).Value);
    }

    protected override object BuildSelectWithSource(IEnumerable<ParseItem> tokens)
    {
        // The source list sits at position 3 here, one slot later than the single table in
        // BuildSelectFromSource.
        RefList objRefList = (RefList)Enumerable.ElementAtOrDefault(tokens, 3).Value;
        StatementBlock objBlock = new StatementBlock(objRefList);
        return new SelectStm((ColumnSelection)Enumerable.ElementAtOrDefault(tokens, 0).Value, (IScriptLines)new ItemWrapper(objBlock));
    }

    protected override object BuildSelectWithFilter(IEnumerable<ParseItem> tokens)
    {
        // Position 2 already holds an IScriptLines, so it is passed through without the
        // StatementBlock and ItemWrapper layers.
        IScriptLines coleccion = (IScriptLines)Enumerable.ElementAtOrDefault(tokens, 2).Value;
        return new SelectStm((ColumnSelection)Enumerable.ElementAtOrDefault(tokens, 0).Value, coleccion);
    }

    protected override object BuildSelectWithSet(IEnumerable<ParseItem> tokens)
    {
        // The set at position 1 goes to the SelectStm overload that takes a TableColumnsStatement.
        TableColumnsStatement objJoin = (TableColumnsStatement)Enumerable.ElementAtOrDefault(tokens, 1).Value;

        return new SelectStm((ColumnSelection)Enumerable.ElementAtOrDefault(tokens, 0).Value, objJoin);
    }

    protected override object BuildMappedSource(IEnumerable<ParseItem> tokens)
    {
        // The list at position 1 must hold a collection castable to IEnumerable<ColumnRef>;
        // otherwise the cast throws before any node is made.
        RefList objStm = (RefList)Enumerable.ElementAtOrDefault(tokens, 1).Value;
        IEnumerable<RefList> objCasting;
        // LINQ defers this projection, so CreateStatementNode runs only when the sequence is
        // enumerated, and again on every enumeration.
        objCasting = from x in (IEnumerable<ColumnRef>)objStm.coleccion select CreateStatementNode(x);

        return new StatementBlock(objCasting);
    }

    protected override object ReturnThirdValue(IEnumerable<ParseItem> tokens)
    {
        // Passes the built value at position 2 up unchanged.
        return Enumerable.ElementAtOrDefault(tokens, 2).Value;
    }

    protected override object BuildSource(IEnumerable<ParseItem> tokens)
    {
        RefList objStm = (RefList)Enumerable.ElementAtOrDefault(tokens, 1).Value;
        // Wraps the reference list at position 1 in a block; BuildSourceFromFirst does the same
        // from position 0.
        return new StatementBlock(objStm);
    }

    protected override object ReturnSecondValue(IEnumerable<ParseItem> tokens)
    {
        // Passes the built value at position 1 up unchanged.
        return Enumerable.ElementAtOrDefault(tokens, 1).Value;
    }

    protected override object BuildSourceList(IEnumerable<ParseItem> tokens)
    {
        // Merges the rule's items into one RefList list through ScriptNodeList.Consolidate.
        return ScriptNodeList<RefList>.Consolidate(tokens);
    }

    protected override object BuildSourceFromFirst(IEnumerable<ParseItem> tokens)
    {
        RefList objStm = (RefList)Enumerable.ElementAtOrDefault(tokens, 0).Value;
        return new StatementBlock(objStm);
    }

    protected override object BuildNamedTable(IEnumerable<ParseItem> tokens)
    {
        // The name comes from position 0 through the Visual Basic string conversion, options from
        // position 1, and the constant true fills the constructor's third argument.
        return new NamedTable(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Enumerable.ElementAtOrDefault(tokens, 0).Value), (TableOptions)Enumerable.ElementAtOrDefault(tokens, 1).Value, true);
    }

    protected override object BuildNamedTableWithColumn(IEnumerable<ParseItem> tokens)
    {
        // Same as BuildNamedTable, but the third argument is the column reference built at
        // position 2 instead of true.
        return new NamedTable(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Enumerable.ElementAtOrDefault(tokens, 0).Value), (TableOptions)Enumerable.ElementAtOrDefault(tokens, 1).Value, (ColumnRef2)Enumerable.ElementAtOrDefault(tokens, 2).Value);
    }

    protected override object ReturnFirstNode(IEnumerable<ParseItem> tokens)
    {
        return Enumerable.ElementAtOrDefault(tokens, 0).Value;
    }

    protected override object ReturnNull(IEnumerable<ParseItem> tokens)
    {
        // Stands for an absent optional part; a rule reading this slot receives null as the item's
        // Value.
        return null;
    }

    protected override object BuildTableOptions(IEnumerable<ParseItem> tokens)
    {
        // Position 1 is read from raw Token text as an integer, position 2 from a built Value as a
        // boolean, and position 3 as a Projection. Convert.ToBoolean turns a null Value into
        // false.
        return new TableOptions(Convert.ToInt32(Enumerable.ElementAtOrDefault(tokens, 1).Token), Convert.ToBoolean(Enumerable.ElementAtOrDefault(tokens, 2).Value), (Projection)Enumerable.ElementAtOrDefault(tokens, 3).Value);
    }

    protected override object ReturnFalse(IEnumerable<ParseItem> tokens)
    {
        // A constant boolean, for rules that later read a flag from this item's Value.
        return false;
    }

    protected override object ReturnTrue(IEnumerable<ParseItem> tokens)
    {
        return true;
    }

    protected override object ReturnNullNode(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object BuildColumnList(IEnumerable<ParseItem> tokens)
    {
        // Merges the rule's items into one Column list through ScriptNodeList.Consolidate.
        return ScriptNodeList<Column>.Consolidate(tokens);
    }

    protected override object BuildColumnRef(IEnumerable<ParseItem> tokens)
    {
        Column objColumna = (Column)Enumerable.ElementAtOrDefault(tokens, 0).Value;
        // Wraps the column at position 0 in a ColumnRef2.
        return new ColumnRef2(objColumna);
    }

    protected override object BuildColumnFlag(IEnumerable<ParseItem> tokens)
    {
        // Changes the TextNotice built at position 2 in place and returns it. Its IsFlagged comes
        // from position 1, so a null Value there gives false.
        TextNotice objColumnaSinAlias = (TextNotice)Enumerable.ElementAtOrDefault(tokens, 2).Value;
        objColumnaSinAlias.IsFlagged = Convert.ToBoolean(Enumerable.ElementAtOrDefault(tokens, 1).Value);
        return objColumnaSinAlias;
    }

    protected override object ReturnNullColumn(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object BuildColumnName(IEnumerable<ParseItem> tokens)
    {
        // Uses the raw Token text at position 0, not a built Value.
        return new TextNotice(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Enumerable.ElementAtOrDefault(tokens, 0).Token));
    }

    protected override object BuildWhere(IEnumerable<ParseItem> tokens)
    {
        // Position 1 holds the predicate; position 0 is not read.
        return new SubqueryScope((CompositePredicate)Enumerable.ElementAtOrDefault(tokens, 1).Value);
    }

    protected override object ReturnNullWhere(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object BuildOrderFlag(IEnumerable<ParseItem> tokens)
    {
        // The expression list at position 2 becomes the key list; positions 0 and 1 are not read.
        ExpressionList objLista = (ExpressionList)Enumerable.ElementAtOrDefault(tokens, 2).Value;
        return new KeyColumnList(objLista);
    }

    protected override object BuildFlagTrue(IEnumerable<ParseItem> tokens)
    {
        // Builds a key list from the constant true instead of an expression list.
        return new KeyColumnList(true);
    }

    protected override object BuildFlagFalse(IEnumerable<ParseItem> tokens)
    {
        // Builds a key list from the constant false instead of an expression list.
        return new KeyColumnList(false);
    }

    protected override object ReturnThirdNode(IEnumerable<ParseItem> tokens)
    {
        // Passes the built value at position 2 up unchanged.
        return Enumerable.ElementAtOrDefault(tokens, 2).Value;
    }

    protected override object ReturnNullGroup(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object ReturnNullHaving(IEnumerable<ParseItem> tokens)
    {
        return null;
    }

    protected override object ReturnSecondNode(IEnumerable<ParseItem> tokens)
    {
        // Passes the built value at position 1 up unchanged.
        return Enumerable.ElementAtOrDefault(tokens, 1).Value;
    }

    protected override object BuildItemList(IEnumerable<ParseItem> tokens)
    {
        // Merges the rule's items into one ItemSpec list through ScriptNodeList.Consolidate.
        return ScriptNodeList<ItemSpec>.Consolidate(tokens);
    }

    protected override object BuildItemWrapper(IEnumerable<ParseItem> tokens)
    {
        // Wraps the single item at position 0 in an ItemWrapper2.
        return new ItemWrapper2((ItemSpec)Enumerable.ElementAtOrDefault(tokens, 0).Value);
    }

    protected override object ReturnSecondItem(IEnumerable<ParseItem> tokens)
    {
        // Passes the built value at position 1 up unchanged.
        return Enumerable.ElementAtOrDefault(tokens, 1).Value;
    }

    protected override object BuildAliasedItem(IEnumerable<ParseItem> tokens)
    {
        ColumnProjection objProyeccion = (ColumnProjection)Enumerable.ElementAtOrDefault(tokens, 0).Value;
        ColumnExpression objExpresion;
        ExpressionAlias objAlias;
        ColumnReference2 objReferencia;
        // Only ColumnName is taken from the projection. It is wrapped layer by layer into a
        // ColumnExpression, then paired with a fixed alias from Messages, so this path ignores any
        // alias the projection might carry.
        ColumnReference objColumna = new ColumnReference(objProyeccion.ColumnName);
        objReferencia = new ColumnReference2(objColumna);
        objAlias = new ExpressionAlias(objReferencia);
        objExpresion = new ColumnExpression(objAlias);
        return new ItemWrapper2(new ItemSpec(objExpresion, Messages.GetString(-594365204)));
    }

    protected override object BuildItem(IEnumerable<ParseItem> tokens)
    {
        // The expression at position 0 is paired with the alias text from position 1, which may be
        // the empty string from ReturnEmptyString.
        return new ItemSpec((ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 0).Value, Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Enumerable.ElementAtOrDefault(tokens, 1).Value));
    }

    protected override object ReturnFirstText(IEnumerable<ParseItem> tokens)
    {
        // Returns the raw Token at position 0, not its built Value.
        return Enumerable.ElementAtOrDefault(tokens, 0).Token;
    }

    protected override object ReturnFirstToken(IEnumerable<ParseItem> tokens)
    {
        // Returns the raw Token at position 0, like ReturnFirstText.
        return (Enumerable.ElementAtOrDefault(tokens, 0).Token);
    }

    protected override object ReturnEmptyString(IEnumerable<ParseItem> tokens)
    {
        // An empty alias or text for rules where the optional name is missing.
        return String.Empty;
    }

    protected override object BuildGroupBy(IEnumerable<ParseItem> tokens)
    {
        // The group node is built from the predicate at position 1.
        return new GroupNode((CompositePredicate)Enumerable.ElementAtOrDefault(tokens, 1).Value);
    }

    protected override object ReturnNullLimit(IEnumerable<ParseItem> tokens)
    {
        // Stands for a missing limit; the rule reading this slot receives null.
        return null;
    }

    protected override object BuildAndFilter(IEnumerable<ParseItem> tokens)
    {
        // Consolidate's result is cast through object to CompositePredicate. The result is then
        // marked AND, so every item merged here is joined by AND.
        CompositePredicate objFiltro = (CompositePredicate)(object)ScriptNodeList<FilterItem>.Consolidate(tokens);
        objFiltro.SetUnionOperator(TiposUnionFiltros.AND);
        return objFiltro;
    }

    protected override object BuildAndChain(IEnumerable<ParseItem> tokens)
    {
        // Shares BuildAndFilter, so both rule shapes give the same AND predicate.
        return BuildAndFilter(tokens);
    }

    protected override object ForwardFilterA(IEnumerable<ParseItem> tokens)
    {
        // Forwards to BuildPredicateNodeArg, not to a filter builder. This rule must therefore lay
        // out its items the way that method reads them: positions 0, 1, 3 and 6.
        return BuildPredicateNodeArg(tokens);
    }

    protected override object ForwardFilterB(IEnumerable<ParseItem> tokens)
    {
        // Forwards to BuildOrFilter, so this rule gives an OR predicate.
        return BuildOrFilter(tokens);
    }

    protected override object ForwardFilterC(IEnumerable<ParseItem> tokens)
    {
        // Forwards to BuildFilter, so this rule gives a one-item predicate.
        return BuildFilter(tokens);
    }

    protected override object BuildOrFilter(IEnumerable<ParseItem> tokens)
    {
        // Same merge as BuildAndFilter, but every item is joined by OR.
        CompositePredicate objFiltro = (CompositePredicate)(object)ScriptNodeList<FilterItem>.Consolidate(tokens);
        objFiltro.SetUnionOperator(TiposUnionFiltros.OR);
        return objFiltro;
    }

    protected override object BuildFilter(IEnumerable<ParseItem> tokens)
    {
        // Wraps a single filter item from position 0 as a predicate, so lone items match the shape
        // the AND and OR builders return.
        return new CompositePredicate((FilterItem)Enumerable.ElementAtOrDefault(tokens, 0).Value);
    }

    protected override object ReturnTrueValue(IEnumerable<ParseItem> tokens)
    {
        // A constant boolean for flag slots, like ReturnTrue.
        return true;
    }

    protected override object ReturnFalseValue(IEnumerable<ParseItem> tokens)
    {
        // A constant boolean for flag slots, like ReturnFalse.
        return false;
    }

    protected override object BuildCompareNode(IEnumerable<ParseItem> tokens)
    {
        // The flags at positions 0 and 2 are combined with Visual Basic Xor, so the comparison
        // flag is true only when exactly one of them is true. For example, true and true give
        // false, while true and false give true. The two expressions come from positions 1 and 4.
        object valorComparador = Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 2).Value);
        return new CompareNode((ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Convert.ToBoolean(valorComparador), (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 4).Value);
    }

    protected override object ForwardCompareNode(IEnumerable<ParseItem> tokens)
    {
        return BuildCompareNode(tokens);
    }

    protected override object BuildCompareExtended(IEnumerable<ParseItem> tokens)
    {
        // Same flag rule as BuildCompareNode from positions 0 and 2, with three expressions at
        // positions 1, 4 and 6.
        object valorComparador = Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 2).Value);
        return new CompareExtended((ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Convert.ToBoolean(valorComparador), (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 4).Value, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 6).Value);
    }

    protected override object ForwardCompareExtended(IEnumerable<ParseItem> tokens)
    {
        return BuildCompareExtended(tokens);
    }

    protected override object BuildNegatedCompare(IEnumerable<ParseItem> tokens)
    {
        // The flag is taken from positions 0 and 3, not 0 and 2, with one expression at position
        // 1.
        object valorComparador = Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 3).Value);
        return new NegatedCompare((ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Convert.ToBoolean(valorComparador));
    }

    protected override object ForwardNegatedCompare(IEnumerable<ParseItem> tokens)
    {
        return BuildNegatedCompare(tokens);
    }

    protected override object BuildJoinOn(IEnumerable<ParseItem> tokens)
    {
        ExpressionList objLista;
        // Flags at 0 and 2 are combined by Xor, the expression comes from 1, and the list is read
        // from position 5.
        object valorComparador = Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 2).Value);
        objLista = (ExpressionList)Enumerable.ElementAtOrDefault(tokens, 5).Value;
        return new JoinNode((ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Convert.ToBoolean(valorComparador), objLista);
    }

    protected override object ForwardJoinOn(IEnumerable<ParseItem> tokens)
    {
        return BuildJoinOn(tokens);
    }

    protected override object BuildJoinOnSelect(IEnumerable<ParseItem> tokens)
    {
        AliasedSelect objSelectStm;
        // Same layout as BuildJoinOn, except that position 5 holds an aliased select instead of an
        // expression list.
        object valorComparador = Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 2).Value);
        objSelectStm = (AliasedSelect)Enumerable.ElementAtOrDefault(tokens, 5).Value;
        return new JoinNode((ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Convert.ToBoolean(valorComparador), objSelectStm);
    }

    protected override object ForwardJoinOnSelect(IEnumerable<ParseItem> tokens)
    {
        return BuildJoinOnSelect(tokens);
    }

    protected override object BuildExistsCheck(IEnumerable<ParseItem> tokens)
    {
        // Unlike its neighbors, this uses only position 0 as the flag, with no Xor; the select
        // comes from position 3.
        object valorComparador = Enumerable.ElementAtOrDefault(tokens, 0).Value;
        return new ExistsNode((AliasedSelect)Enumerable.ElementAtOrDefault(tokens, 3).Value, Convert.ToBoolean(valorComparador));
    }

    protected override object ForwardExistsCheck(IEnumerable<ParseItem> tokens)
    {
        return BuildExistsCheck(tokens);
    }

    protected override object BuildInCheck(IEnumerable<ParseItem> tokens)
    {
        // Flags at 0 and 3 are combined by Xor, the expression comes from 1, and the value set is
        // read from position 5.
        object valorComparador = Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 3).Value);
        return new InNode((ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Convert.ToBoolean(valorComparador), (InValues)Enumerable.ElementAtOrDefault(tokens, 5).Value);
    }

    protected override object ForwardInCheck(IEnumerable<ParseItem> tokens)
    {
        return BuildInCheck(tokens);
    }

    protected override object BuildPredicate(IEnumerable<ParseItem> tokens)
    {
        // Flag at 0, expression at 1, operator text as raw Token at 2, operand at 3. The five
        // builders that follow read exactly the same layout.
        bool boolValorComparador = Convert.ToBoolean(Enumerable.ElementAtOrDefault(tokens, 0).Value);
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Enumerable.ElementAtOrDefault(tokens, 2).Token), (ScriptNode)Enumerable.ElementAtOrDefault(tokens, 3).Value);
    }

    protected override object ForwardPredicate(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicate(tokens);
    }

    protected override object BuildPredicateAlt(IEnumerable<ParseItem> tokens)
    {
        bool boolValorComparador = Convert.ToBoolean(Enumerable.ElementAtOrDefault(tokens, 0).Value);
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Enumerable.ElementAtOrDefault(tokens, 2).Token), (ScriptNode)Enumerable.ElementAtOrDefault(tokens, 3).Value);
    }

    protected override object ForwardPredicateAlt(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicateAlt(tokens);
    }

    protected override object BuildPredicateThird(IEnumerable<ParseItem> tokens)
    {
        bool boolValorComparador = Convert.ToBoolean(Enumerable.ElementAtOrDefault(tokens, 0).Value);
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Enumerable.ElementAtOrDefault(tokens, 2).Token), (ScriptNode)Enumerable.ElementAtOrDefault(tokens, 3).Value);
    }

    protected override object ForwardPredicateThird(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicateThird(tokens);
    }

    protected override object BuildPredicateFourth(IEnumerable<ParseItem> tokens)
    {
        bool boolValorComparador = Convert.ToBoolean(Enumerable.ElementAtOrDefault(tokens, 0).Value);
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Enumerable.ElementAtOrDefault(tokens, 2).Token), (ScriptNode)Enumerable.ElementAtOrDefault(tokens, 3).Value);
    }

    protected override object ForwardPredicateFourth(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicateFourth(tokens);
    }

    protected override object BuildPredicateFifth(IEnumerable<ParseItem> tokens)
    {
        bool boolValorComparador = Convert.ToBoolean(Enumerable.ElementAtOrDefault(tokens, 0).Value);
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Enumerable.ElementAtOrDefault(tokens, 2).Token), (ScriptNode)Enumerable.ElementAtOrDefault(tokens, 3).Value);
    }

    protected override object ForwardPredicateFifth(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicateFifth(tokens);
    }

    protected override object BuildPredicateSixth(IEnumerable<ParseItem> tokens)
    {
        bool boolValorComparador = Convert.ToBoolean(Enumerable.ElementAtOrDefault(tokens, 0).Value);
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Enumerable.ElementAtOrDefault(tokens, 2).Token), (ScriptNode)Enumerable.ElementAtOrDefault(tokens, 3).Value);
    }

    protected override object BuildPredicateWrapped(IEnumerable<ParseItem> tokens)
    {
        // The Xor flag comes from positions 0 and 2. A fixed marker text takes the operator slot,
        // and the operand at position 4 is wrapped in a new ColumnExpression.
        bool boolValorComparador = Convert.ToBoolean(Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 2).Value));
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, "$$$Number$$$", new ColumnExpression((ScriptNode)Enumerable.ElementAtOrDefault(tokens, 4).Value));
    }

    protected override object BuildPredicateWrappedSecond(IEnumerable<ParseItem> tokens)
    {
        bool boolValorComparador = Convert.ToBoolean(Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 2).Value));
        // Same as BuildPredicateWrapped with a different marker, and the operand is read one slot
        // later, at position 5.
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, "$$$StringVar$$$", new ColumnExpression((ScriptNode)Enumerable.ElementAtOrDefault(tokens, 5).Value));
    }

    protected override object BuildPredicateWrappedThird(IEnumerable<ParseItem> tokens)
    {
        bool boolValorComparador = Convert.ToBoolean(Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 2).Value));
        // Same as BuildPredicateWrappedSecond with another marker, and the operand again at
        // position 5.
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, "$$$DateTimeString$$$", new ColumnExpression((ScriptNode)Enumerable.ElementAtOrDefault(tokens, 5).Value));
    }

    protected override object BuildPredicateNodeArg(IEnumerable<ParseItem> tokens)
    {
        // The flag comes from positions 0 and 3, the operator slot holds the fixed text NULLS, and
        // the operand at position 6 is passed without a ColumnExpression wrapper.
        bool boolValorComparador = Convert.ToBoolean(Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 3).Value));
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, "NULLS", (ScriptNode)Enumerable.ElementAtOrDefault(tokens, 6).Value);
    }

    protected override object ForwardPredicateWrapped(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicateWrapped(tokens);
    }

    protected override object ForwardPredicateSeven(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicateSeven(tokens);
    }

    protected override object ForwardPredicateEight(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicateEight(tokens);
    }

    protected override object ForwardPredicateNine(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicateNine(tokens);
    }

    protected override object BuildPredicateSeven(IEnumerable<ParseItem> tokens)
    {
        bool boolValorComparador = Convert.ToBoolean(Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 2).Value));
        // Same marker as BuildPredicateWrapped, but the operand at position 5 is passed unwrapped.
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, "$$$Number$$$", (ScriptNode)Enumerable.ElementAtOrDefault(tokens, 5).Value);
    }

    protected override object BuildPredicateEight(IEnumerable<ParseItem> tokens)
    {
        bool boolValorComparador = Convert.ToBoolean(Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 2).Value));
        // Same marker as BuildPredicateWrappedSecond, with the operand unwrapped at position 6.
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, "$$$StringVar$$$", (ScriptNode)Enumerable.ElementAtOrDefault(tokens, 6).Value);
    }

    protected override object BuildPredicateNine(IEnumerable<ParseItem> tokens)
    {
        bool boolValorComparador = Convert.ToBoolean(Microsoft.VisualBasic.CompilerServices.Operators.XorObject(Enumerable.ElementAtOrDefault(tokens, 0).Value, Enumerable.ElementAtOrDefault(tokens, 2).Value));
        // Same marker as BuildPredicateWrappedThird, with the operand unwrapped at position 6.
        return new FilterCondition(boolValorComparador, (ColumnExpression)Enumerable.ElementAtOrDefault(tokens, 1).Value, "$$$DateTimeString$$$", (ScriptNode)Enumerable.ElementAtOrDefault(tokens, 6).Value);
    }

    protected override object ForwardPredicateWrappedSecond(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicateWrappedSecond(tokens);
    }

    protected override object ForwardPredicateWrappedThird(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicateWrappedThird(tokens);
    }

    protected override object ForwardPredicateSixth(IEnumerable<ParseItem> tokens)
    {
        return BuildPredicateSixth(tokens);
    }
}
