/*
 * Looks up, under the root, the procedure or function that this procedure-type identifier matches
 * and reports the calls that definition makes, or none when no definition or both kinds match.
 */
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

sealed class IdentifierNode : CommentTarget, IWorkFlowProcedure
{
    public IdentifierNode(string name)
       : base(IdentifierType.Procedure, name)
    {

    }

    ColumnStatement FindProcedureDefinition()
    {
        // SingleOrDefault gives null when nothing matches and throws when two or more definitions
        // match.
        return GetRoot().GetProcedures().Where(
            pc => pc.GetProcedure().Matches(this))
            .SingleOrDefault();
    }

    OrderedExpression FindFunctionDefinition()
    {
        return GetRoot().GetFunctions().Where(
            pc => pc.GetFunction().Matches(this))
            .SingleOrDefault();
    }

    public IEnumerable<IWorkFlowProcedure> Calls
    {
        get
        {
            var procDef = FindProcedureDefinition();
            var funcDef = FindFunctionDefinition();

            // A name matching both a procedure and a function is treated as ambiguous, so no calls
            // are reported.
            if (procDef != null && funcDef != null)
            {
                return new IWorkFlowProcedure[] { };
            }
            else if (procDef != null)
            {
                return procDef.GetCalls();
            }
            else if (funcDef != null)
            {
                return funcDef.Calls;
            }
            else
            {
                return new IWorkFlowProcedure[] { };
            }
        }
    }

    public IIdentifier Procedure
    {
        get
        {
            // The node serves as its own identifier.
            return this;
        }
    }
}
