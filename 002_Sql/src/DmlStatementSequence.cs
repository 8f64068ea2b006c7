/*
 * Models a write of query results into a table under one of the WriteMode kinds and turns it into
 * SQL text. PostInit checks that every key column is among the selected columns and applies
 * kind-specific rules to the source block. RenderStatements emits either one combined statement
 * or, in subquery context, optional materialization statements followed by the statements from
 * EnumerateStatements. The request and statement builders share helpers for key, select and value
 * columns, filter conditions and where clauses. These helpers draw on the materialization column
 * set, the destination reference and the source block.
 */
using Sydadex.Sql;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

internal sealed partial class DmlStatementSequence : DMLStm, IDmlSequence
{
	/// <summary>
	/// Picks the keyword from GetKindKeyword and the checks run in PostInit. UpdateAll and MergeAll
	/// get no where clause from GetWhereClauses.
	/// </summary>
	internal WriteMode Kind;

	private TableIdentifier table;

	private QueryBlock source;

	private TableReference2 Destination;

	/// <summary>
	/// When it has columns, their names become the key columns in place of the destination's
	/// primary key.
	/// </summary>
	private ColumnSet materialization;

	/// <summary>
	/// Combined with the source header filter in GetFilterConditions. The constructor resets it to
	/// null.
	/// </summary>
	private FilterNode filter;

	/// <summary>
	/// When true, subquery-context rendering leaves out the materialization statements.
	/// </summary>
	internal bool SkipMaterialization;

	private ExecutionScope context;

	/// <summary>
	/// Set only by GetTempTable when the destination is distinct. SetTempTable throws instead of
	/// assigning it.
	/// </summary>
	private TextNotice tempTable;

	public FilterNode GetFilter()
	{
		return this.filter;
	}

	public void SetFilter(FilterNode filter)
	{
		this.filter = filter;
	}

	/// <summary>
	/// Passes InstructionType.Etl and the target table to the base. The filter stays null until
	/// SetFilter is called.
	/// </summary>
	public DmlStatementSequence(WriteMode kind, TableIdentifier table, ColumnSet materialization, QueryBlock source, TableReference2 destination) : base(InstructionType.Etl, table)
	{
		this.SetFilter(null);
		this.Kind = kind;
		this.table = table;
		this.materialization = materialization;
		this.source = source;
		this.Destination = destination;
	}

	protected internal override void PostInit()
	{
		// The key check ignores case because select names and each key are both upper-cased. With
		// keys {Id, Name} and select columns {ID}, "Id" passes and the exception names "Name".
		List<string> list = this.GetSelectColumns().Select(new Func<string, string>(ToUpperName)).ToList<string>();
		string text = (from n in this.GetKeyColumns()
		where !list.Contains(n.ToUpperInvariant())
		select n).FirstOrDefault<string>();
		if (text != null)
		{
			throw new QueryException(string.Format(Messages.Get(-594377000), text));
		}
		// UpdateHistory needs a header filter plus defined joined and partner parts on the source.
		// Each missing piece raises its own QueryException.
		if (this.Kind == WriteMode.UpdateHistory)
		{
			if (!this.source.Header2().HasFilter())
			{
				throw new QueryException(Messages.Get(-594377212));
			}
			if (!this.source.Joined2().IsDefined())
			{
				throw new QueryException(Messages.Get(-594376810));
			}
			if (!this.source.Partner2().IsDefined())
			{
				throw new QueryException(Messages.Get(-594376916));
			}
		}
		// TruncateInsert may not carry a header filter.
		if (this.Kind == WriteMode.TruncateInsert && this.source.Header2().HasFilter())
		{
			throw new QueryException(Messages.Get(-594377521));
		}
	}

	internal override IEnumerable<ScriptNode> GetChildNodes()
	{
		List<ScriptNode> list = new List<ScriptNode>();
		// Only table, source and destination are children. The filter and materialization are not
		// traversed.
		list.AddRange(new ScriptNode[]
		{
			this.table,
			this.source,
			this.Destination
		});
		return list;
	}

	public override ICatalogo Catalogo()
	{
		return this.Destination.Catalogo();
	}

	public string GetTableFullName()
	{
		return this.table.NombreCompleto;
	}

	public string GetTableName()
	{
		return this.table.Nombre;
	}

	public ColumnSet GetMaterialization()
	{
		return this.materialization;
	}

	internal override IEnumerable<string> RenderStatements(QueryContext queryContext)
	{
		IEnumerable<string> result;
		// Outside a subquery the result is a single string. It holds a line built from the kind
		// keyword and the bracketed full table name, then the materialization SQL if it has
		// columns, then the source SQL. A separator is added only when the destination has a
		// table, and the destination SQL comes last.
		if (!queryContext.IsSubquery())
		{
			StringBuilder stringBuilder = new StringBuilder();
			stringBuilder.AppendLine(StringUtils.Format(Messages.Get(-594366932), new object[]
			{
				this.GetKindName(),
				this.GetTableFullName().EncorchetaConsiderandoPuntos()
			}));
			if (this.GetMaterialization().HasColumns())
			{
				stringBuilder.AppendLine(this.GetMaterialization().ToSql(queryContext));
			}
			stringBuilder.Append(this.source.ToSql(queryContext));
			if (this.Destination.GetTable() != null)
			{
				stringBuilder.Append(Messages.Get(-594367052));
			}
			stringBuilder.AppendLine(this.Destination.RenderSql(queryContext));
			result = new string[]
			{
				stringBuilder.ToString()
			};
		}
		else
		{
			// In subquery context each statement is its own string, with materialization
			// statements first unless SkipMaterialization is set.
			List<string> list = new List<string>();
			if (!this.SkipMaterialization)
			{
				list.AddRange(this.SentenciasMaterializacion());
			}
			list.AddRange(this.EnumerateStatements().Select(new Func<ISql, string>(RenderSql)));
			result = list;
		}
		return result;
	}

	public static string GetKindKeyword(WriteMode kind)
	{
		string result;
		// Any value outside the eight listed kinds throws ArgumentOutOfRangeException.
		switch (kind)
		{
		case WriteMode.Update:
			result = Messages.Get(-594369583);
			break;
		case WriteMode.Merge:
			result = Messages.Get(-594377673);
			break;
		case WriteMode.Insert:
			result = Messages.Get(-594377727);
			break;
		case WriteMode.DeleteInsert:
			result = Messages.Get(-594377693);
			break;
		case WriteMode.TruncateInsert:
			result = Messages.Get(-594377652);
			break;
		case WriteMode.UpdateHistory:
			result = Messages.Get(-594377617);
			break;
		case WriteMode.UpdateAll:
			result = Messages.Get(-594377328);
			break;
		case WriteMode.MergeAll:
			result = Messages.Get(-594377343);
			break;
		default:
			throw new ArgumentOutOfRangeException("kind");
		}
		return result;
	}

	private string GetKindName()
	{
		return DmlStatementSequence.GetKindKeyword(this.Kind);
	}

	private bool IsAllRowsMode()
	{
		return this.Kind == WriteMode.UpdateAll || this.Kind == WriteMode.MergeAll;
	}

	public string GetDestinationName()
	{
		return this.Destination.GetShortName();
	}

	public string GetSchemaName()
	{
		string result;
		// Uses the temp schema whenever SqlFormattingHelper says this sequence uses it, otherwise
		// the destination owner.
		if (SqlFormattingHelper.UsesTempSchema(this))
		{
			result = SqlFormattingHelper.GetTempSchema(this);
		}
		else
		{
			result = this.Destination.GetOwnerName();
		}
		return result;
	}

	private IEnumerable<SqlNode> BuildDestinationNodes()
	{
		SqlNode node = this.Destination.CreateSqlQuery();
		IEnumerable<SqlNode> result;
		// Yields the destination's own query node renamed to the destination name. It yields
		// nothing when there is no node or the temp schema is in use, so BuildStatement then adds
		// no destination node.
		if (node != null && !SqlFormattingHelper.UsesTempSchema(this))
		{
			node.Nombre = this.GetDestinationName();
			result = new SqlNode[]
			{
				node
			};
		}
		else
		{
			result = new SqlNode[0];
		}
		return result;
	}

	private QueryRequest BuildRequest()
	{
		QueryRequest request = new QueryRequest(this.GetTableFullName(), this.GetTableName(), this.GetSchemaName(), this.GetDestinationName(), this.GetKeyColumns());
		// Only a column list clause built from the source update filter is added, on top of the
		// same identity arguments BuildRequestCore uses.
		request.AddClause(new ColumnListClause(this.GetUpdateFilter()));
		return request;
	}

	private QueryRequest BuildUpdateRequest()
	{
		QueryRequest result = this.BuildBaseRequest();
		// The two lists are built in parallel, so entry i of one pairs with entry i of the other.
		// Select columns pair with their destination-qualified forms, then source/partner aliases
		// pair with their names.
		List<string> list = new List<string>();
		List<string> list2 = new List<string>();
		list.AddRange(this.GetSelectColumns());
		list2.AddRange(from l in this.GetSelectColumns()
		select StringUtils.Format(Messages.Get(-594377402), l, this.GetDestinationName()));
		list.AddRange(from x in this.source.SourceAndPartner()
		select x.GetAlias());
		list2.AddRange(from x in this.source.SourceAndPartner()
		select x.GetName());
		result.AddClause(new MergeClause(this.GetUpdateFilter(), list, list2));
		return result;
	}

	private QueryRequest BuildBaseRequest()
	{
		return this.BuildRequestCore(false);
	}

	private QueryRequest BuildOptionalRequest()
	{
		QueryRequest request = this.BuildRequestCore(true);
		QueryRequest result;
		// Returns null when the optional build produced no column list, merge or projection
		// clause.
		if (request.GetColumnListClause() == null && request.GetMergeClause() == null && request.GetProjectionClause() == null)
		{
			result = null;
		}
		else
		{
			result = request;
		}
		return result;
	}

	private QueryRequest BuildRequestCore(bool optional)
	{
		QueryRequest request = new QueryRequest(this.GetTableFullName(), this.GetTableName(), this.GetSchemaName(), this.GetDestinationName(), this.GetKeyColumns());
		List<string> list = new List<string>();
		// When optional is false, the list starts with each value column formatted against the
		// destination. When true, only the source/joined alias-name pairs remain.
		if (!optional)
		{
			list.AddRange(from l in this.GetValueColumns()
			select StringUtils.Format(Messages.Get(-594377360), l, this.GetDestinationName()));
		}
		list.AddRange(from x in this.source.SourceAndJoined()
		select StringUtils.Format(Messages.Get(-594366544), x.GetAlias(), x.GetName()));
		// The column list clause is added only when there are value columns. Its conditions are
		// filter conditions unioned with where clauses, so a string that appears in both is kept
		// once.
		if (this.GetValueColumns().Count<string>() != 0)
		{
			request.AddClause(new ColumnListClause(list));
			request.GetColumnListClause().SetConditions(this.GetFilterConditions().Union(this.GetWhereClauses()));
		}
		// A projection over the trailer rows is built when the trailer is enabled or defined.
		if (this.source.Trailer2().IsEnabled() || this.source.Trailer2().IsDefined())
		{
			List<string> list2 = (from x in this.source.TrailerRows()
			select StringUtils.Format(Messages.Get(-594366544), x.GetAlias(), x.GetName())).ToList<string>();
			request.AddClause(new ProjectionClause(list2));
			// For UpdateHistory with an enabled trailer, the filter conditions are not copied onto
			// the projection.
			if (!(this.Kind == WriteMode.UpdateHistory && this.source.Trailer2().IsEnabled()))
			{
				request.GetProjectionClause().SetConditions(this.GetFilterConditions());
			}
			// The trailer's own condition is appended after the conditions already set.
			if (this.source.Trailer2().GetCondition() != null)
			{
				ProjectionClause projection = request.GetProjectionClause();
				projection.SetConditions(projection.GetConditions().Concat(new string[]
				{
					this.source.Trailer2().GetCondition().GetExpression().SQL()
				}));
			}
			// Enablement follows the trailer, so a defined but disabled trailer yields a disabled
			// projection clause.
			request.GetProjectionClause().SetEnabled(this.source.Trailer2().IsEnabled());
		}
		return request;
	}

	private ISql BuildStatement(bool withKeyJoin)
	{
		List<string> list = new List<string>();
		List<string> list2 = new List<string>();
		list.AddRange(this.GetSelectColumns());
		list2.AddRange(from l in this.GetSelectColumns()
		select StringUtils.Format(Messages.Get(-594377402), l, this.GetDestinationName()));
		list.AddRange(from x in this.source.SourceAndPartner()
		select x.GetAlias());
		list2.AddRange(from x in this.source.SourceAndPartner()
		select x.GetName());
		// Uses the same parallel column/expression lists as BuildUpdateRequest, with any
		// destination nodes placed ahead of the select.
		SelectBuilder builder = new SelectBuilder(this.GetTableFullName(), this.GetSchemaName(), this.GetDestinationName(), list, list2);
		List<SqlNode> nodes = new List<SqlNode>();
		nodes.AddRange(this.BuildDestinationNodes());
		if (withKeyJoin)
		{
			// Joining by key needs at least one key column.
			if (this.GetKeyColumns().Count<string>() == 0)
			{
				throw new QueryException(Messages.Get(-594377295));
			}
			string joinSource;
			string tableAlias;
			// Without filter conditions the join goes straight to the target table. Otherwise an
			// extra node, named by the message text, selects the key columns from the table under
			// those conditions, and the join uses that node.
			if (this.GetFilterConditions().Count<string>() == 0)
			{
				tableAlias = this.table.Nombre.EncorchetaSiToca();
				joinSource = this.table.NombreCompleto;
			}
			else
			{
				joinSource = Messages.Get(-594377464);
				tableAlias = Messages.Get(-594377464);
				CompositeStatement composite = new CompositeStatement();
				composite.Add(new NamedMessage(this.GetKeyColumns()));
				composite.Add(new TableReference3(this.GetTableFullName()));
				composite.Add(new StringListClause(this.GetFilterConditions()));
				nodes.Add(new SqlNode(joinSource, composite));
			}
			// Builds one fragment per key from the alias, destination name and key, joined by a
			// message separator. Keys {A, B} give two fragments and one separator.
			string joinCondition = string.Join(Messages.Get(-594366992), from n in this.GetKeyColumns()
			select StringUtils.Format(Messages.Get(-594369437), new object[]
			{
				tableAlias,
				this.GetDestinationName(),
				n.EncorchetaSiToca()
			}));
			ExpressionAssignment assignment = new ExpressionAssignment(Messages.Get(-594370045), joinSource, joinCondition);
			builder.AddClause(new TableReference3(this.GetSchemaName(), this.GetDestinationName(), new ExpressionAssignment[]
			{
				assignment
			}));
			// Only the first key column goes into this clause.
			builder.AddClause(new StringListClause(new string[]
			{
				string.Format(Messages.Get(-594377467), tableAlias, this.GetKeyColumns().FirstOrDefault<string>().EncorchetaSiToca())
			}));
		}
		return new SqlNode(nodes, builder);
	}

	private IEnumerable<string> GetKeyColumns()
	{
		IEnumerable<string> result;
		// Materialization columns take precedence over the destination's primary key names.
		if (this.GetMaterialization().HasColumns())
		{
			result = this.GetMaterialization().GetColumnNames();
		}
		else
		{
			result = this.Destination.GetPrimaryKeyNames();
		}
		return result;
	}

	private IEnumerable<string> GetSelectColumns()
	{
		IEnumerable<string> result;
		// A select-asterisk destination yields one message entry. Otherwise the result is the
		// alias names of unmarked destination columns, with duplicates removed by exact-case
		// Distinct.
		if (this.Destination.selectStatement != null && this.Destination.selectStatement.EsSelectAsterisco())
		{
			result = new string[]
			{
				Messages.Get(-594368160)
			};
		}
		else
		{
			result = (from cl in from ii in this.Destination.GetColumns()
			where !ii.IsMarked()
			select ii
			select cl.GetAliasName()).Distinct<string>().ToList<string>();
		}
		return result;
	}

	public IEnumerable<string> GetValueColumns()
	{
		// Select columns minus key columns. Unlike PostInit, this comparison is case-sensitive,
		// and GetKeyColumns is evaluated again for each select column.
		return (from l in this.GetSelectColumns()
		where !this.GetKeyColumns().Contains(l)
		select l).ToList<string>();
	}

	public IEnumerable<string> GetFilterConditions()
	{
		List<string> list = new List<string>();
		FilterNode[] filters = new FilterNode[]
		{
			this.GetFilter(),
			this.source.Header2()
		};
		// Takes the own filter first and then the source header filter, skipping any null filter
		// or null predicate. An OR-joined predicate is wrapped by a format message before it is
		// added.
		foreach (FilterNode current in from f in filters
		where f != null && f.GetFilter() != null
		select f)
		{
			CompositePredicate predicate = current.GetFilter();
			if (predicate.UnionOperator() == TiposUnionFiltros.OR)
			{
				list.Add(StringUtils.Format(Messages.Get(-594366561), predicate.SQL()));
			}
			else
			{
				list.Add(predicate.SQL());
			}
		}
		return list;
	}

	private Grouping GetUpdateFilter()
	{
		return this.source.Filter2();
	}

	public IEnumerable<string> GetWhereClauses()
	{
		IEnumerable<string> result;
		if (!this.IsAllRowsMode())
		{
			// One fragment per value column relates the table and destination names. A
			// non-compound update filter is added as a further wrapped fragment.
			List<string> list = (from l in this.GetValueColumns()
			select StringUtils.Format(Messages.Get(-594363465), this.GetTableName(), this.GetDestinationName(), l)).ToList<string>();
			if (this.GetUpdateFilter() != null && !this.GetUpdateFilter().IsCompound())
			{
				list.Add(string.Format(Messages.Get(-594366561), this.GetUpdateFilter().SQL()));
			}
			// Fragments are joined and wrapped. With no value columns and no update filter the
			// join runs over an empty list.
			string text = string.Format(Messages.Get(-594366561), string.Join(Messages.Get(-594377425), list));
			if (this.GetUpdateFilter() != null && this.GetUpdateFilter().IsCompound())
			{
				// A compound update filter is combined around the wrapped text instead of joining
				// the list.
				text = string.Format(Messages.Get(-594377381), this.GetUpdateFilter().SQL(), Messages.Get(-594367220), text);
			}
			result = new string[]
			{
				text
			};
		}
		else
		{
			result = new string[0];
		}
		return result;
	}

	internal ExecutionScope GetContext()
	{
		return this.context;
	}

	internal void SetContext(ExecutionScope context)
	{
		this.context = context;
	}

	public TextNotice GetTempTable()
	{
		// Each call with a distinct destination replaces the stored notice with a new flagged one.
		// Otherwise the stored value is returned as is.
		bool distinct = this.Destination.distinct;
		if (distinct)
		{
			this.tempTable = new TextNotice(Messages.Get(-594363583))
			{
				IsFlagged = true
			};
		}
		return this.tempTable;
	}

	public void SetTempTable(TextNotice value)
	{
		throw new NotSupportedException();
	}

	public SelectStm SelectStatement()
	{
		// Throws NotSupportedException when the destination has no select statement.
		if (this.Destination.GetSelectStatement() != null)
		{
			return this.Destination.GetSelectStatement();
		}
		throw new NotSupportedException();
	}

	IEnumerable<string> IDmlSequence.GetKeyColumns()
	{
		return this.GetKeyColumns();
	}

	private static string ToUpperName(string name)
	{
		return name.ToUpperInvariant();
	}

	private static string RenderSql(ISql statement)
	{
		return statement.SQL();
	}
}
