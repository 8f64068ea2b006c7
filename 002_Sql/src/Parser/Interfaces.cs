// Interfaces of the statement tree.
using System.Collections.Generic;

namespace Sydadex.Sql
{
    /// <summary>A named object of a script or a database: a table, a procedure, ...</summary>
    public interface IIdentifier
    {
        string FullName { get; }
    }

    /// <summary>A variable set by a script.</summary>
    public interface IVariableAssignment
    {
        string Name { get; }
        object Value { get; }
    }

    /// <summary>A procedure a workflow calls, and the calls it makes in turn.</summary>
    public interface IWorkFlowProcedure
    {
        IIdentifier Procedure { get; }
        IEnumerable<IWorkFlowProcedure> Calls { get; }
    }
}

/// <summary>A statement that writes rows by key.</summary>
internal interface IDmlSequence
{
    IEnumerable<string> GetKeyColumns();
}

/// <summary>A parameter a script declares.</summary>
internal interface IParameter
{
    string Name { get; }
    string DeclareSentence { get; }
}

/// <summary>What a SELECT reads from when it has no table of its own.</summary>
internal interface IScriptLines
{
    NamedTable GetQueryDefinition();
}
