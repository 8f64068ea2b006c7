/*
 * Lookup is a sealed JoinTypeNode that adds no members or behavior.
 */
using Sydadex.Sql;
internal sealed class Lookup : JoinTypeNode {
    /// <summary>
    /// Passes the script node and notice unchanged to the JoinTypeNode constructor.
    /// </summary>
    public Lookup(Sydadex.Sql.ScriptNode node, TextNotice notice) : base(node, notice) {
    }
}
