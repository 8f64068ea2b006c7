/*
 * Walks the node tree depth-first and lazily yields each IDmlSequence node that
 * SqlFormattingHelper.Posicionado accepts, with a node's matching descendants coming before the
 * node itself.
 */
using Microsoft.VisualBasic;
using System.Collections;
using System.Collections.Generic;

namespace Sydadex.Sql
{
    public abstract partial class ScriptNode
    {


        private IEnumerable<IDmlSequence> MEnumChildrenRecursivo
        {
            get
            {
                foreach (ScriptNode child in this.Children)
                {
                    if (child != null)
                    {
                        foreach (IDmlSequence grandChild in child.MEnumChildrenRecursivo)
                            yield return grandChild;
                    }
                }
                // This check runs after the children loop, so the output is post-order: if parent
                // P and child C both match, C is yielded before P.
                if (typeof(IDmlSequence).IsAssignableFrom(this.GetType()))
                {
                    IDmlSequence thisNode = (IDmlSequence)this;
                    if (SqlFormattingHelper.Posicionado(thisNode))
                        yield return thisNode;
                }
            }
        }
    }
}
