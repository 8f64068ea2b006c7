using Sydadex.Sql;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;

internal sealed class TableIdentifier : CommentTarget
{
	public TableIdentifier(string name) : base(IdentifierType.Table, name)
	{
	}

	/// <summary>
	/// A simple name counts as a declared alias only when the nearest enclosing schema-info, column
	/// or table-info statement names the same table. The comparison is case-sensitive and stops at
	/// the first such ancestor.
	/// </summary>
	private bool IsDeclaredAlias()
	{
		bool result;
		if (this.IsSimpleName())
		{
			ScriptNode scriptNode = this;
			while (scriptNode != null)
			{
				SchemaInfoStatement schemaInfo = scriptNode as SchemaInfoStatement;
				bool flag = schemaInfo != null;
				if (flag)
				{
					result = (Operators.CompareString(this.GetSimpleName(), schemaInfo.GetTableName(), false) == 0);
					return result;
				}
				ColumnStatement columnStatement = scriptNode as ColumnStatement;
				bool flag2 = columnStatement != null;
				if (flag2)
				{
					result = (Operators.CompareString(this.GetSimpleName(), columnStatement.GetTableName(), false) == 0);
					return result;
				}
				TableInfoStatement tableInfo = scriptNode as TableInfoStatement;
				bool flag3 = tableInfo != null;
				if (flag3)
				{
					result = (Operators.CompareString(this.GetSimpleName(), tableInfo.GetTableName(), false) == 0);
					return result;
				}
				scriptNode = scriptNode.GetParent();
			}
		}
		result = false;
		return result;
	}

	internal override string ToSql(QueryContext context)
	{
		string result;
		// Declared aliases are emitted as written, without bracketing.
		if (this.IsDeclaredAlias())
		{
			result = this.GetText();
		}
		else
		{
			// Subqueries bracket using the node's own dialect; otherwise SQL Server bracketing
			// always applies.
			bool flag = context.IsSubquery();
			if (flag)
			{
				result = this.NombreCompleto.EncorchetaConsiderandoPuntos(this.GetDialect());
			}
			else
			{
				result = this.NombreCompleto.EncorchetaConsiderandoPuntos(SqlDialect.SQLServer);
			}
		}
		return result;
	}

	internal override IEnumerable<ScriptNode> GetChildNodes()
	{
		return new List<ScriptNode>();
	}

	public string GetQuotedUpperName()
	{
		return this.NombreCompleto.ToUpperInvariant().EncorchetaSiToca();
	}
}
