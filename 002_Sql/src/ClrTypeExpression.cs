/*
 * Represents a clr.type(name) function in a query. It renders as clr.type followed by the rendered
 * name, and when evaluated it resolves the name text to a Type by searching the assemblies loaded
 * in the current application domain.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using Sydadex.Sql;

internal sealed class ClrTypeExpression : FunctionExpression
{
    private readonly JoinClause2 typeName;

    public ClrTypeExpression(JoinClause2 name)
    {
        typeName = name;
    }

    internal override IEnumerable<ColumnExpression> GetSubExpressions()
    {
        return new ColumnExpression[0];
    }

    internal override string ToSql(QueryContext context)
    {
        return string.Concat("clr.type(", typeName.ToSql(context), ")");
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return TrimNodesList(new object[] { typeName });
    }

    public override object Value()
    {
        // Assemblies are searched in the order GetAssemblies returns them, and the search stops at
        // the first match. GetType with false returns null instead of throwing, and null is
        // returned when no loaded assembly defines the name.
        Assembly[] array = AppDomain.CurrentDomain.GetAssemblies();
        for (int i = 0; i < array.Length; i++)
        {
            Assembly assembly = array[i];
            Type type = assembly.GetType(typeName.Text, false);
            if (type != null)
            {
                return type;
            }
        }
        return null;
    }

    public override string ToString()
    {
        return SQL();
    }
}
