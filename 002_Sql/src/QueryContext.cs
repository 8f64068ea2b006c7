/*
 * Rendering state passed to ToSql: a SqlOptions mode, an optional table set, an alias map and the
 * SelectItem options. A new context starts in Filtrado mode, which IsSubquery reports as true, so
 * callers must switch to Normal explicitly when they want plain rendering. GetSingleTable picks
 * one time table from the table set when the choice is unambiguous.
 */
#pragma warning disable 219
using System.Linq;

sealed partial class QueryContext {
	private SqlOptions mode;
	private global::System.Collections.Generic.IEnumerable<Sydadex.Sql.ITabla> tables;
	internal global::System.Collections.Generic.Dictionary<Sydadex.Sql.ITabla, Sydadex.Sql.ITabla> aliasMap;
	internal readonly SelectItem options;
	public QueryContext(SelectItem selectItem) : this()
	{
		options = selectItem;
	}
	public QueryContext()
	{
		aliasMap = new global::System.Collections.Generic.Dictionary<Sydadex.Sql.ITabla, Sydadex.Sql.ITabla>();
		Mode(SqlOptions.Filtrado);
	}

	public SqlOptions Mode()
	{
		return mode;
	}
	public void Mode(SqlOptions value)
	{
		mode = value;
	}
	public global::System.Collections.Generic.IEnumerable<Sydadex.Sql.ITabla> Tables()
	{
		return tables;
	}
	public void Tables(global::System.Collections.Generic.IEnumerable<Sydadex.Sql.ITabla> value)
	{
		tables = value;
	}

	public bool IsSubquery()
	{
		return Mode() == SqlOptions.Filtrado;
	}

	/// <summary>
	/// Returns the mapped table when the table has an entry in the alias map, and otherwise the
	/// table itself.
	/// </summary>
	public Sydadex.Sql.ITabla ResolveAlias(Sydadex.Sql.ITabla table)
	{
		if (aliasMap.ContainsKey(table))
		{
			return aliasMap[table];
		}
		else
		{
			return table;
		}
	}

	/// <summary>
	/// Returns null while no tables are set. Otherwise it returns the only time table, or else the
	/// only time table without a TablaDetalle, or else null. For example, with two time tables
	/// where one has a detail table, the first rule fails and the second returns the other table.
	/// </summary>
	public Sydadex.Sql.ITabla GetSingleTable()
	{
		if (Tables() == null)
		{
			return null;
		}

		// Both queries are lazy, so Count and Single re-run the filters over Tables() each time.
		global::System.Collections.Generic.IEnumerable<Sydadex.Sql.ITabla> timeTables = Tables().Where(IsTimeTable);
		global::System.Collections.Generic.IEnumerable<Sydadex.Sql.ITabla> masterTables = timeTables.Where(HasNoDetail);

		if (timeTables.Count() == 1)
		{
			return timeTables.Single();
		}
		else if (masterTables.Count() == 1)
		{
			return masterTables.Single();
		}
		else
		{
			return null;
		}
	}

	private static bool IsTimeTable(Sydadex.Sql.ITabla table)
	{
		return table.EsTablaTiempo;
	}
	private static bool HasNoDetail(Sydadex.Sql.ITabla table)
	{
		return table.TablaDetalle == null;
	}
}
