/*
 * Renders a table identifier. It gives the raw text when a simple name matches the table name of
 * the nearest enclosing SchemaInfoStatement, ColumnStatement or TableInfoStatement. Otherwise it
 * gives the full name passed through EncorchetaConsiderandoPuntos, using the node's dialect in a
 * subquery context and SQLServer elsewhere.
 */
using Sydadex.Sql;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;

internal sealed class TableIdentifier : CommentTarget
{
	public TableIdentifier(string name) : base(IdentifierType.Table, name)
	{
	}

	private bool IsDeclaredAlias()
	{
		if (this.IsSimpleName())
		{
			ScriptNode scriptNode = this;
			// Stops at the first of those statement types found walking up the parents.
			// CompareString with false compares case-sensitively, so "Orders" does not match
			// "ORDERS".
			while (scriptNode != null)
			{
				SchemaInfoStatement schemaInfo = scriptNode as SchemaInfoStatement;
				if (schemaInfo != null)
				{
					return Operators.CompareString(this.GetSimpleName(), schemaInfo.GetTableName(), false) == 0;
				}
				ColumnStatement columnStatement = scriptNode as ColumnStatement;
				if (columnStatement != null)
				{
					return Operators.CompareString(this.GetSimpleName(), columnStatement.GetTableName(), false) == 0;
				}
				TableInfoStatement tableInfo = scriptNode as TableInfoStatement;
				if (tableInfo != null)
				{
					return Operators.CompareString(this.GetSimpleName(), tableInfo.GetTableName(), false) == 0;
				}
				scriptNode = scriptNode.GetParent();
			}
		}
		return false;
	}

	internal override string ToSql(QueryContext context)
	{
		string result;
		if (this.IsDeclaredAlias())
		{
			result = this.GetText();
		}
		else
		{
			if (context.IsSubquery())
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
