Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService

Namespace Consultas
    ''' <summary>The sort order of a query: its BI_ORDENACIONES_CONSULTA rows, by position.</summary>
    <AttMetaClase(TiposBase.OrdenacionesConsulta, TiposBase.Consulta)>
    Public NotInheritable Class OrdenacionesConsulta
        Inherits ClaseBase
        Implements IEnumerable(Of OrdenacionConsulta)

        Public Sub New(ByVal padre As Consulta)
            ' The collection has no row of its own; the children come from
            ' BI_ORDENACIONES_CONSULTA.
            MyBase.New(padre, Nothing)
            Nombre = "Ordenaciones"
            DefineHijos(Repo.Ds.BI_ORDENACIONES_CONSULTA)
        End Sub

        Protected Overrides Function NewClaseHija(ByVal dr As DataRow) As ClaseBase
            Return New OrdenacionConsulta(Me, dr)
        End Function

        Public Function Consulta() As Consulta
            Return Padre()
        End Function

        Public Function NuevaOrdenacion() As OrdenacionConsulta
            Dim r As dsBingo.BI_ORDENACIONES_CONSULTARow = TablaHijosNewRow()
            r.ID_ORDENACION_CONSULTA = Repo.NuevoId
            r.ID_CONSULTA = Padre.Id
            ' The position is taken before the row is added: with 2 keys the new one gets 3.
            r.POSICION = Me.Count + 1
            ' Written explicitly, so a new key reads Ascendente even before the getter's fallback
            ' is needed.
            r.TIPO_ORDENACION = TiposOrdenacion.Ascendente.ToString
            TablaHijosRows().Add(r)
            Return New OrdenacionConsulta(Me, r)
        End Function

        ''' <summary>Sorts the query's result in memory (its default view) by these keys, in order.</summary>
        Public Sub OrdenarTabla(ByVal dt As DataTable)
            ' Keys with no column, with Ninguno, or whose alias is not a column of the table are
            ' skipped; a pivoted key uses its copy's alias, e.g. "[bi_oc12] ASC, [bi_oc40_pivot2]
            ' DESC".
            Dim claves = Me.Where(Function(o) o.ObjetoConsulta IsNot Nothing AndAlso o.TipoOrdenacion <> TiposOrdenacion.Ninguno) _
                           .Select(Function(o) New With {.c = o.ObjetoConsulta.CampoAlias(o.NumColumnaPivot), o.TipoOrdenacion}) _
                           .Where(Function(k) dt.Columns.Contains(k.c)) _
                           .Select(Function(k) "[" & k.c & "]" & If(k.TipoOrdenacion = TiposOrdenacion.Descendente, " DESC", " ASC"))
            ' With no usable key the string is empty, which clears the view's sort; only
            ' DefaultView is reordered and the table's rows keep their order.
            dt.DefaultView.Sort = String.Join(", ", claves)
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of OrdenacionConsulta) Implements IEnumerable(Of OrdenacionConsulta).GetEnumerator
            ' Enumerates a copy of the children, as ObjetosConsulta does.
            Return Hijos.Cast(Of OrdenacionConsulta).ToList.GetEnumerator
        End Function

        Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Hijos.GetEnumerator
        End Function
    End Class
End Namespace
