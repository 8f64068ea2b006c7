/*
 * Base for operator tokens inside a relation. Such tokens never have child nodes.
 */
using System.Collections.Generic;
using Sydadex.Sql;

internal class RelationToken : ScriptNode
{
    public RelationToken()
    {
    }

    internal override IEnumerable<ScriptNode> GetChildNodes()
    {
        return new ScriptNode[0];
    }
}
