Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService

Namespace Consultas
    ''' <summary>The columns of a query: its BI_OBJETOS_CONSULTA rows.</summary>
    <AttMetaClase(TiposBase.ObjetosConsulta, TiposBase.Consulta)>
    Public NotInheritable Class ObjetosConsulta
        Inherits ClaseBase
        Implements IEnumerable(Of ObjetoConsulta)

        ''' <summary>
        ''' The collection has no row of its own, so the base class receives Nothing; the children
        ''' come from the BI_OBJETOS_CONSULTA table.
        ''' </summary>
        Public Sub New(ByVal padre As Consulta)
            MyBase.New(padre, Nothing)
            Nombre = "Objetos consulta"
            DefineHijos(Repo.Ds.BI_OBJETOS_CONSULTA)
        End Sub

        Protected Overrides Function NewClaseHija(ByVal dr As DataRow) As ClaseBase
            ' Wraps each row of the child table as a column of this query.
            Return New ObjetoConsulta(Me, dr)
        End Function

        Public Function Consulta() As Consulta
            Return Padre()
        End Function

        Public Function NuevoObjetoConsulta() As ObjetoConsulta
            ' TablaHijosNewRow comes from the base class and is cast to the typed row.
            Dim r As dsBingo.BI_OBJETOS_CONSULTARow = TablaHijosNewRow()
            r.ID_OBJETO_CONSULTA = Repo.NuevoId
            r.ID_CONSULTA = Padre.Id
            ' The position is taken before the row is added: with 3 columns the new one gets 4.
            r.POSICION = Me.Count + 1
            r.VISIBLE = True
            ' VISIBLE and AUTONOMBRE are written explicitly as true, matching what their getters
            ' assume when null.
            r.AUTONOMBRE = True
            TablaHijosRows().Add(r)
            ' The returned wrapper is built directly on the new row that was just added.
            Return New ObjetoConsulta(Me, r)
        End Function

        Public Function NuevoObjetoConsulta(ByVal objeto As Catalogos.Objeto) As ObjetoConsulta
            Dim oc = NuevoObjetoConsulta()
            ' Set after the row is added, so the Objeto setter's name refresh applies to a column
            ' already in the query.
            oc.Objeto = objeto
            Return oc
        End Function

        ''' <summary>An object of the query's catalog, not a folder nor a filter, dropped on the columns becomes one.</summary>
        Public Overrides ReadOnly Property AdmiteElDrop(ByVal h As ClaseBase) As Boolean
            Get
                Dim o = TryCast(h, Catalogos.Objeto)
                ' The catalogs are compared by reference, so an object from another catalog is
                ' refused even if it looks the same.
                Return o IsNot Nothing AndAlso Not o.EsCarpeta AndAlso Not o.EsFiltro AndAlso o.Catalogo Is Consulta().Catalogo
            End Get
        End Property

        Public Overrides Sub ElementoDrop(ByVal o As ClaseBase)
            ' The cast holds because AdmiteElDrop only accepts Catalogos.Objeto.
            NuevoObjetoConsulta(DirectCast(o, Catalogos.Objeto))
        End Sub

        ''' <summary>The column at a position (from 0), in the query's order.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal indice As Integer) As ObjetoConsulta
            Get
                ' ElementAt walks Hijos, so an index outside 0 to Count-1 throws
                ' ArgumentOutOfRangeException.
                Return Hijos.ElementAt(indice)
            End Get
        End Property

        Public Function BuscaObjetoConsulta(ByVal id As Integer) As ObjetoConsulta
            ' Nothing when no column has that id.
            Return Me.FirstOrDefault(Function(o) o.Id = id)
        End Function

        Public Function PrimerIndicador() As ObjetoConsulta
            Return Me.FirstOrDefault(Function(o) o.EsIndicador)
        End Function

        Public Function PrimeraDimensionVisible() As ObjetoConsulta
            ' The column must be both a dimension and visible.
            Return Me.FirstOrDefault(Function(o) o.EsDimension AndAlso o.Visible)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of ObjetoConsulta) Implements IEnumerable(Of ObjetoConsulta).GetEnumerator
            ' Enumerates a copy of the children, so a loop that adds columns, as
            ' NuevoObjetoConsulta does, does not disturb the enumeration.
            Return Hijos.Cast(Of ObjetoConsulta).ToList.GetEnumerator
        End Function

        Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' The non-generic enumerator walks Hijos directly, without the copy.
            Return Hijos.GetEnumerator
        End Function
    End Class
End Namespace
