/*
 * Holds a list of VariableAssignment nodes and exposes them both as SQL text and as name/value
 * pairs. ToSql wraps the base list rendering in a message format and collapses the result onto one
 * line. ToDictionary and both enumerators read the same Items, so all three views stay in step.
 */
#pragma warning disable 219
using Sydadex.Sql;

sealed class AssignmentList : ScriptNodeList<VariableAssignment>, global::System.Collections.Generic.IEnumerable<IVariableAssignment>
{

    public AssignmentList(VariableAssignment assignment) : base(assignment)
    {
    }

    /// <summary>
    /// Keys are each assignment's Name and values its Value; Dictionary.Add throws
    /// ArgumentException if two assignments in the list share a name.
    /// </summary>
    internal global::System.Collections.Generic.Dictionary<string, System.Object> ToDictionary()
    {
        global::System.Collections.Generic.Dictionary<string, object> values = new global::System.Collections.Generic.Dictionary<string, object>();
        foreach (IVariableAssignment assignment in Items)
        {
            values.Add(assignment.Name, assignment.Value);
        }
        return values;
    }

    internal override string ToSql(QueryContext context)
    {
        return string.Format(Messages.GetString(-594366561), base.ToSql(context)).EnUnaLinea();
    }

    public global::System.Collections.Generic.IEnumerator<IVariableAssignment> GetEnumerator()
    {
        return ((global::System.Collections.Generic.IEnumerable<IVariableAssignment>)Items).GetEnumerator();
    }
    global::System.Collections.IEnumerator global::System.Collections.IEnumerable.GetEnumerator()
    {
        return Items.GetEnumerator();
    }

}
