/*
 * Renders a column reference. With an owner, it formats the owner's SQL and the column's SQL
 * through a message template. Without one, it emits the column's SQL alone.
 */
using Sydadex.Sql;
using System.Collections.Generic;

internal sealed class PrefixedExpression : ScriptNode
{
	private readonly ColumnReference2 column;

	private readonly Owner owner;

	public PrefixedExpression(Owner owner, ColumnReference2 column)
	{
		this.column = column;
		this.owner = owner;
	}

	internal override string ToSql(QueryContext context)
	{
		string result;
		if (this.owner == null)
		{
			result = this.column.ToSql(context);
		}
		else
		{
			result = string.Format(Messages.Get(-594366544), this.owner.ToSql(context), this.column.ToSql(context));
		}
		return result;
	}

	internal override IEnumerable<ScriptNode> GetChildNodes()
	{
		return this.TrimNodesList(new object[]
		{
			this.column,
			this.owner
		});
	}
}
