/*
 * Lazily filters Items in their order, yielding only the nodes that are Source instances and
 * skipping every other node.
 */
using System.Collections.Generic;
using Sydadex.Sql;

namespace Sydadex.Sql {
internal abstract partial class ScriptNodeList<T> : ScriptNode where T : ScriptNode {

    public IEnumerable<Source> SubInstrucciones() {
        foreach (ScriptNode item in this.Items) {
            if (item is Source) yield return (Source)item;
        }
    }
}
}
