// Helpers the statement classes call to format DML sequences and to walk catalogue relations.
using System.Collections.Generic;
using System.Linq;
using Sydadex.Sql;

internal static class SqlFormattingHelper
{
    /// <summary>Whether the sequence stands at a place of the script (it was parsed, not built).</summary>
    public static bool Posicionado(IDmlSequence sequence) { return ((ScriptNode)sequence).Location != null; }

    /// <summary>The SQL sentences of a DML sequence.</summary>
    public static IEnumerable<string> GetSequenceLines(IDmlSequence sequence)
    {
        return ((Source)sequence).RenderStatements(new QueryContext());
    }

    /// <summary>No statement writes to a temporary schema unless its script names one; none does here.</summary>
    public static bool UsesTempSchema(DmlStatementSequence sequence) { return false; }
    public static string GetTempSchema(DmlStatementSequence sequence) { return null; }

    /// <summary>A comparison reads its own source; no custom source text is given for it.</summary>
    public static bool HasCustomSource(ComparisonStatement statement) { return false; }
    public static string GetCustomSource(ComparisonStatement statement) { return null; }

    /// <summary>A selection entry has no header text of its own; the SELECT of its query is written.</summary>
    public static bool HasCustomHeader(GroupEntry entry) { return false; }
    public static string GetCustomHeader(GroupEntry entry) { return null; }
}

internal static class RelationHelper
{
    /// <summary>The two tables a relation joins.</summary>
    public static IEnumerable<ITabla> Tables(IRelacion relation) { return new[] { relation.Tabla1(), relation.Tabla2() }; }
}

internal static class RelationPathHelper
{
    /// <summary>Whether the catalogue's relations lead from one table to the other.</summary>
    public static bool Connects(ITabla source, ICatalogo catalog, ITabla destination)
    {
        if (catalog == null) return false;
        var reached = new HashSet<ITabla> { source };
        var pending = new Queue<ITabla>(reached);
        while (pending.Count > 0)
        {
            ITabla table = pending.Dequeue();
            if (table == destination) return true;
            foreach (IRelacion relation in catalog.Relaciones)
            {
                foreach (ITabla next in RelationHelper.Tables(relation))
                {
                    if (RelationHelper.Tables(relation).Contains(table) && reached.Add(next)) pending.Enqueue(next);
                }
            }
        }
        return false;
    }
}
