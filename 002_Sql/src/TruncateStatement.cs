/*
 * A Truncate DML statement for one table. It renders TRUNCATE TABLE followed by the table's SQL,
 * and the table is its only child node.
 */
using System.Collections.Generic;
using Sydadex.Sql;

internal sealed class TruncateStatement : DMLStm
{
    private TableIdentifier table;

    public TruncateStatement(TableIdentifier target) : base(InstructionType.Truncate, target)
    {
        table = target;
    }

    internal override string ToSql(QueryContext context)
    {
        return string.Format("TRUNCATE TABLE {0}", table.ToSql(context));
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return new ScriptNode[] { table };
    }
}
