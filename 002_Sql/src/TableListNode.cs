/*
 * Resolves the table identifiers of a source node into catalog tables during Inicializar, then
 * renders their alias names as a joined list inside a message format.
 */
#pragma warning disable 219
using System.Linq;
using Sydadex.Sql;

sealed class TableListNode : ScriptNode
{
    private SourceKind source;
    internal global::System.Collections.Generic.IEnumerable<ITabla> tables;
    public TableListNode(SourceKind sourceNode)
    {
        source = sourceNode;
    }
    /// <summary>
    /// Each identifier must be a single name without a dot and must exist in the root's catalog, or
    /// a QueryException is thrown, with the name appended for a missing table. The tables field is
    /// assigned only after every identifier resolves.
    /// </summary>
    protected internal override void Inicializar()
    {
        global::System.Collections.Generic.List<ITabla> found = new global::System.Collections.Generic.List<ITabla>();
        ITabla table;
        foreach (TableIdentifier identifier in source.Items)
        {
            if (identifier.NombreCompleto.Split(new[] { '.' }).Count() != 1)
            {
                throw new QueryException(Messages.GetString(-594345994));
            }

            table = ColumnReference.FindTable(GetRoot().Catalogo(), identifier.NombreCompleto);
            if (table == null)
            {
                throw new QueryException(Messages.GetString(-594346151) + identifier.NombreCompleto);
            }
            else
            {
                found.Add(table);
            }
        }
        tables = found;
    }
    internal override global::System.Collections.Generic.IEnumerable<ScriptNode> GetChildNodes()
    {
        return new ScriptNode[] { source };
    }
    /// <summary>
    /// Rendering is refused in subquery mode and relies on Inicializar having filled the tables
    /// field.
    /// </summary>
    internal override string ToSql(QueryContext context)
    {
        if (context.IsSubquery())
        {
            throw new QueryException(Messages.GetString(-594346171));
        }

        return StringUtils.Format(Messages.GetString(-594351407), string.Join(Messages.GetString(-594367089), tables.Select(GetAlias)));
    }

    private static string GetAlias(ITabla table)
    {
        return table.NombreAlias;
    }
}
