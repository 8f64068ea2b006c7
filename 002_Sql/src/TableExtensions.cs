/*
 * Walks the relation graph between tables, following each relation from its Tabla1 side to its
 * Tabla2 side. It can list every table reachable from a start table, or test whether one or all
 * targets can be reached from it. Each walk carries a visited set so cycles end, and relations
 * with a null Tabla2 are skipped. It also renders a table definition as alias = full name, with an
 * optional data field list and an .input{...} block of options.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Sydadex.Sql;

internal static class TableExtensions
{
    public static IEnumerable<ITabla> GetReachableTables(this ITabla tabla, IEnumerable<IRelacion> relaciones)
    {
        // These are the direct targets: tables on the far side of relations leaving this table,
        // with null targets dropped.
        List<ITabla> destinos = relaciones.Where(relacion => relacion.Tabla1() == tabla).ToList()
            .Select(relacion => new RelationTarget<IRelacion, ITabla>(relacion, relacion.Tabla2()))
            .Where(relacion => relacion.Target() != null)
            .Select(relacion => relacion.Target())
            .ToList();
        List<ITabla> list = new List<ITabla>(new ITabla[] { tabla });
        // The recursion keeps a visited set, so a cycle of relations does not lead back to the start.
        HashSet<ITabla> visitadas = new HashSet<ITabla>(new ITabla[] { tabla });
        // The start table comes first in the result. Because it is already in visitadas, a
        // relation back to it adds nothing. The set is shared by all branches, so each table is
        // expanded once. For example, A→B, B→C and C→A walked from A gives A, B, C.
        return list.Union(destinos.SelectMany(destino => ReachableTables(destino, relaciones, visitadas))).Distinct().ToList();
    }

    public static bool Reaches(this ITabla tabla, ICatalogo catalogo, ITabla destino)
    {
        // A null target can never be reached, and a table always reaches itself.
        if (destino == null)
        {
            return false;
        }
        if (destino == tabla)
        {
            return true;
        }
        // Tables already visited are recorded, so a cycle of relations that never reaches destino
        // ends.
        HashSet<ITabla> visitadas = new HashSet<ITabla>(new ITabla[] { tabla });
        List<IRelacion> list = catalogo.Relaciones.Where(relacion => relacion.Tabla1() == tabla).ToList();
        List<ITabla> siguientes = list
            .Select(relacion => new RelationTarget<IRelacion, ITabla>(relacion, relacion.Tabla2()))
            .Where(relacion => relacion.Target() != null)
            .Select(relacion => relacion.Target())
            .ToList();
        // Each next table is searched depth-first with the same visited set, and the search
        // returns at the first path found.
        foreach (ITabla current in siguientes)
        {
            if (AlcanzaDesde(current, catalogo, destino, visitadas))
            {
                return true;
            }
        }
        return false;
    }

    public static bool ReachesAll(this ITabla tabla, ICatalogo catalogo, IEnumerable<ITabla> origenes)
    {
        // A null sequence is rejected. An empty one yields true, because TrueForAll on an empty
        // list is true. Each target starts a fresh search through Reaches.
        if (origenes == null)
        {
            throw new ArgumentNullException("origenes");
        }
        return origenes.ToList().TrueForAll(origen => tabla.Reaches(catalogo, origen));
    }

    private static IEnumerable<ITabla> ReachableTables(ITabla tabla, IEnumerable<IRelacion> relaciones, HashSet<ITabla> visitadas)
    {
        // Add returns false for a table already seen, so each table appears at most once in the
        // whole result, in depth-first pre-order.
        if (!visitadas.Add(tabla))
        {
            return Enumerable.Empty<ITabla>();
        }
        List<ITabla> resultado = new List<ITabla> { tabla };
        foreach (IRelacion relacion in relaciones.Where(r => r.Tabla1() == tabla).ToList())
        {
            ITabla destino = relacion.Tabla2();
            if (destino != null)
            {
                resultado.AddRange(ReachableTables(destino, relaciones, visitadas));
            }
        }
        return resultado;
    }

    private static bool AlcanzaDesde(ITabla tabla, ICatalogo catalogo, ITabla destino, HashSet<ITabla> visitadas)
    {
        // The target is checked before the table is marked visited, so reaching destino returns at
        // once. A table seen before ends that branch with false.
        if (destino == tabla)
        {
            return true;
        }
        if (!visitadas.Add(tabla))
        {
            return false;
        }
        foreach (IRelacion relacion in catalogo.Relaciones.Where(r => r.Tabla1() == tabla).ToList())
        {
            ITabla siguiente = relacion.Tabla2();
            if (siguiente != null && AlcanzaDesde(siguiente, catalogo, destino, visitadas))
            {
                return true;
            }
        }
        return false;
    }

    internal static string ToDefinitionString(this ITabla tabla)
    {
        StringBuilder stringBuilder = new StringBuilder();
        // The alias goes through EncorchetaSiToca, while the full name is written as it is. The
        // data list is appended only when the table has fields.
        stringBuilder.Append(string.Format("{0} = {1}", ExtensionesDeString.EncorchetaSiToca(tabla.NombreAlias), tabla.NombreCompleto));
        if (tabla.Campos.Count() != 0)
        {
            stringBuilder.Append(string.Format("(data:{0})", string.Join(", ", tabla.Campos.Select(campo => ExtensionesDeString.EncorchetaSiToca(campo)))));
        }
        // Options are collected in a fixed order: time-table settings, then DetailTable, then one
        // join entry per additional table, then where. The .input block is omitted when no option
        // applies.
        List<string> lista = new List<string>();
        // Year, quarter, month and orderby options are written only for time tables, even when
        // they are set on other tables.
        if (tabla.EsTablaTiempo)
        {
            lista.Add("iswhere:true");
            if (tabla.CampoYear != null)
            {
                lista.Add(string.Concat("StartYear:", tabla.CampoYear));
            }
            if (tabla.CampoQuarter != null)
            {
                lista.Add(string.Concat("StartQuarter:", tabla.CampoQuarter));
            }
            if (tabla.CampoMonth != null)
            {
                lista.Add(string.Concat("StartMonth:", tabla.CampoMonth));
            }
            if (tabla.CamposOrderBy != null && tabla.CamposOrderBy.Count() > 0)
            {
                lista.Add(string.Format("orderby:{0}", string.Join(", ", tabla.CamposOrderBy.Select(campo => ExtensionesDeString.EncorchetaSiToca(campo)))));
            }
        }
        if (tabla.TablaDetalle != null)
        {
            lista.Add(string.Concat("DetailTable:", tabla.TablaDetalle.NombreAlias));
        }
        if (tabla.TablasAdicionales() != null)
        {
            tabla.TablasAdicionales().ToList().ForEach(tadicional => lista.Add("join:" + tadicional.NombreAlias));
        }
        if (!string.IsNullOrEmpty(tabla.WhereAdicional))
        {
            lista.Add(string.Concat("where:", tabla.WhereAdicional));
        }
        if (lista.Count != 0)
        {
            // The doubled braces are format escapes, so the output is .input{...} with the options
            // separated by commas.
            stringBuilder.Append(string.Format(".input{{{0}}}", string.Join(", ", lista)));
        }
        return stringBuilder.ToString();
    }
}
