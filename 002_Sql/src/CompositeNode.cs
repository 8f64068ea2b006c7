/*
 * Holds an optional header clause and footer and renders them as SQL by joining the SQL of the
 * header-then-footer children returned by TrimNodesList with a separator from the message table.
 */
using Sydadex.Sql;
using System.Collections.Generic;
using System.Linq;

internal sealed class CompositeNode : ScriptNode
{
	private KeywordClause header;

	private ScriptFooter footer;

	public KeywordClause GetHeader()
	{
		return this.header;
	}

	public void SetHeader(KeywordClause header)
	{
		this.header = header;
	}

	public ScriptFooter GetFooter()
	{
		return this.footer;
	}

	public void SetFooter(ScriptFooter footer)
	{
		this.footer = footer;
	}

	internal override string ToSql(QueryContext context)
	{
		return string.Join(Messages.Get(-594367989), from f in this.GetChildNodes()
		select f.ToSql(context));
	}

	internal override IEnumerable<ScriptNode> GetChildNodes()
	{
		return this.TrimNodesList(new object[]
		{
			this.GetHeader(),
			this.GetFooter()
		});
	}
}
