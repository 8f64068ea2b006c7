/*
 * Renders a commit as one SQL line whose trailing comment names the transaction in upper case; the
 * node has no children.
 */
using System.Collections.Generic;
using Sydadex.Sql;
using Microsoft.VisualBasic;

internal sealed class CommitStatement : SqlStm {
    private readonly string transactionName;
    public CommitStatement(string transactionName) : base(InstructionType.Commit) {
        this.transactionName = transactionName;
    }

    internal override string ToSql(QueryContext context) {
        // transactionName must be non-null, since ToUpper is called on it.
        return Strings.Trim("COMMIT -- Commit Transaction on " + transactionName.ToUpper());
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return new ScriptNode[0];
    }

}
