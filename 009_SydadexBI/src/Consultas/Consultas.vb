' Wraps a stored query row (Consulta) and its container (Consultas), which hangs either under a
' panel or under a catalog. Each Consulta reads and writes its flags and name directly on its
' typed BI_CONSULTAS row, and owns three child collections: objects, filters and orderings.
' Formulas are stored with objects referenced as [Id]; helper methods rewrite them to display
' names, to SQL column aliases, or back again. A query runs by wrapping a ConsultaPreparada built
' from it in a TareaQuery. A catalog-owned container never loads child rows.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.SydadexService
Imports Sydadex.Framework.General

Namespace Consultas
    <AttMetaClase(TiposBase.Consulta, TiposBase.Consultas)>
    Public NotInheritable Class Consulta
        Inherits ClaseBase

#Region "- PDLCONSULTA"

        ''' <summary>
        ''' These accessors climb the parent chain: Consultas, then Panel, then Informe, then
        ''' Aplicacion, each step reading the previous one's parent.
        ''' </summary>
        Public Function Consultas() As Consultas
            Return Padre
        End Function

        Public Function Panel() As Panel
            Return Consultas.Panel
        End Function

        Public Function Informe() As Informe
            Return Consultas.Panel.Informe
        End Function

        Public Function Aplicacion() As Aplicacion
            Return Consultas.Panel.Informe.Aplicacion
        End Function

        ''' <summary>
        ''' Casts the row given to the constructor to the typed row; every property below reads or
        ''' writes its columns directly, so edits land in the shared dataset.
        ''' </summary>
        Friend Function ConsultaRow() As dsBingo.BI_CONSULTASRow
            Return DataRow
        End Function

        Public Property Autonombre As Boolean
            Get
                Return ConsultaRow.AUTONOMBRE
            End Get
            Set(value As Boolean)
                ConsultaRow.AUTONOMBRE = value
            End Set
        End Property

        Public Property FiltroPostconsulta As String
            Get
                Return ConsultaRow.FILTRO_POSTCONSULTA
            End Get
            Set(value As String)
                ConsultaRow.FILTRO_POSTCONSULTA = value
            End Set
        End Property

        Public Property TieneFiltroPostconsulta As Boolean
            Get
                Return ConsultaRow.TIENE_FILTRO_POSTCONSULTA
            End Get
            Set(value As Boolean)
                ConsultaRow.TIENE_FILTRO_POSTCONSULTA = value
            End Set
        End Property


        Public Property MostrarTodos As Boolean
            Get
                Return ConsultaRow.MOSTRAR_TODOS
            End Get
            Set(value As Boolean)
                ConsultaRow.MOSTRAR_TODOS = value
            End Set
        End Property

        ''' <summary>
        ''' All three collections are created in the constructor with this query as owner.
        ''' </summary>
        Public Property ObjetosConsulta As ObjetosConsulta
        Public Property FiltrosConsulta As FiltrosConsultas
        Public Property OrdenacionesConsulta As OrdenacionesConsulta

        ''' <summary>
        ''' Joins object names with ", " and caps the result at 50 characters: 47 characters plus
        ''' "...". For example, objects Ventas and Cliente give "Ventas, Cliente". With no objects
        ''' the result is "Nueva consulta".
        ''' </summary>
        Public Function NombreAutomatico() As String
            If ObjetosConsulta IsNot Nothing AndAlso ObjetosConsulta.Count <> 0 Then
                Dim partes As String()
                partes = ObjetosConsulta.Select(Function(o) o.Nombre).ToArray
                Dim resultado As String = String.Join(", ", partes)
                If resultado.Length > 50 Then resultado = Left(resultado, 47) & "..."
                Return resultado
            Else
                Return "Nueva consulta"
            End If
        End Function

        Public Function EsExcel() As Boolean
            Return Repo.EsExcel
        End Function

        ''' <summary>
        ''' Only dimensions count here, whereas EsPivot below accepts any pivoted object.
        ''' </summary>
        Public Function EsConsultaPivotada() As Boolean
            'Devuelve si la consulta incluye alguna dimension pivotada.
            For Each o In ObjetosConsulta
                If o.EsDimension Then
                    If o.Pivotar Then Return True
                End If
            Next
            Return False
        End Function

        Public Overrides Property Nombre As String
            Get
                ' Or evaluates both operands. The automatic name is used whenever Autonombre is
                ' set or no name has been stored.
                If Autonombre Or (ConsultaRow.NOMBRE = "") Then
                    Return NombreAutomatico()
                Else
                    Return ConsultaRow.NOMBRE
                End If
            End Get
            Set(v As String)
                ' Nothing is rejected, and longer names are cut to 50 characters, the same limit
                ' the automatic name keeps.
                If v Is Nothing Then Throw New SydadexArgumentoNulo("s")
                If (v.Length > 50) Then
                    ConsultaRow.NOMBRE = v.Substring(0, 50)
                Else
                    ConsultaRow.NOMBRE = v
                End If
            End Set
        End Property


        'Indica si alguno de los objetos de la consulta Es un indicador.
        Public Function TieneAlgunIndicador() As Boolean
            For Each o In ObjetosConsulta
                If o.EsIndicador Then Return True
            Next
            Return False
        End Function

        Public Function TieneFiltrosConParametros() As Boolean
            ' Query-level filters are checked first, then each object's, stopping at the first
            ' non-empty set.
            If FiltrosConsulta.FiltrosConParametros.Count <> 0 Then Return True
            For Each oc In ObjetosConsulta
                If oc.FiltrosConParametros.Count <> 0 Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        '''  Devuelve los filtros de la consulta, incluyendo los filtros de los objetos de la consulta.
        ''' </summary>
        Public Function FiltrosConParametros() As IEnumerable(Of FiltroConsulta)
            ' The result lists query-level filters first, then each object's filters in collection
            ' order.
            Dim rv As New List(Of FiltroConsulta)
            rv.AddRange(FiltrosConsulta.FiltrosConParametros)
            For Each oc In ObjetosConsulta
                rv.AddRange(oc.FiltrosConParametros)
            Next
            Return rv
        End Function

        Public Sub AgregarObjeto(o As Sydadex.BI.Catalogos.Objeto)
            ' NuevoObjetoConsulta adds a new entry to the collection, and the catalog object is
            ' assigned to that new entry.
            ObjetosConsulta.NuevoObjetoConsulta.Objeto = o
        End Sub

        Public Sub New(padre As Consultas, dr As DataRow)
            ' The base constructor runs first so the row and parent are in place before the child
            ' collections receive Me.
            MyBase.New(padre, dr)
            ObjetosConsulta = New ObjetosConsulta(Me)
            FiltrosConsulta = New FiltrosConsultas(Me)
            OrdenacionesConsulta = New OrdenacionesConsulta(Me)
        End Sub

        Public Function Catalogo() As Catalogos.Catalogo
            Return Consultas.Catalogo
        End Function

        Public Function CampoAliasFiltroPostconsulta() As String
            ' Appending the Id keeps the alias distinct per query, e.g. Id 12 gives
            ' "_fpostconsulta12".
            Return "_fpostconsulta" & Id()
        End Function

        ''' <summary>
        ''' Swaps each [Id] for [Nombre] for display. For example, "[7] &gt; 100" with object 7
        ''' named Ventas becomes "[Ventas] &gt; 100".
        ''' </summary>
        Public Function HumanizarFormula(formula As String) As String
            Dim rv As String = formula
            For Each oc In ObjetosConsulta
                rv = rv.Replace("[" & oc.Id & "]", "[" & oc.Nombre & "]")
            Next
            Return rv
        End Function

        Public Function BisqlFormula(formula As String) As String
            ' Leading "=" characters are stripped and "CALCULATE " is prefixed; ids then map to
            ' column aliases, so "=[7]*2" becomes "CALCULATE [alias]*2".
            Dim rv As String = "CALCULATE " & formula.TrimStart("="c)
            For Each oc In ObjetosConsulta
                rv = rv.Replace("[" & oc.Id & "]", "[" & oc.CampoAlias & "]")
            Next
            Return rv
        End Function

        ''' <summary>
        ''' Inverse of HumanizarFormula, tolerant of casing. An exact-case replace runs first. A
        ''' case-insensitive search then locates a remaining spelling, copies that exact text from
        ''' rv, and replaces every occurrence of it. For example, "[ventas]" with object Ventas (Id
        ''' 7) misses the first replace, is found by the uppercase search, and becomes "[7]". Only
        ''' one alternate spelling per object is handled.
        ''' </summary>
        Public Function DeshumanizarFormula(formulaHumana As String) As String
            Dim rv As String = formulaHumana
            For Each o In ObjetosConsulta
                'Reemplazar ocurrencias
                Dim formatoHumano As String = "[" & o.Nombre & "]"
                rv = rv.Replace(formatoHumano, "[" & o.Id & "]")
                Dim resto As String = rv.ToUpperInvariant
                If resto.Contains(formatoHumano.ToUpperInvariant) Then
                    Dim pos As Integer
                    pos = resto.IndexOf(formatoHumano.ToUpperInvariant, StringComparison.OrdinalIgnoreCase)
                    formatoHumano = rv.Substring(pos, formatoHumano.Length)
                    rv = rv.Replace(formatoHumano, "[" & o.Id & "]")
                End If
            Next
            Return rv
        End Function

        ''' <summary>
        ''' The user edits the formula with names, while storage always keeps ids, so reading and
        ''' then writing round-trips through both conversions.
        ''' </summary>
        Public Property FormulaPostconsultaHumana As String
            Get
                Return Me.HumanizarFormula(FiltroPostconsulta)
            End Get
            Set(value As String)
                FiltroPostconsulta = DeshumanizarFormula(value)
            End Set
        End Property

        Public Function FormulaToSql(formula As String) As String
            ' Nothing throws. A formula that is empty after stripping "=" (for example "=") yields
            ' the SQL literal null. Unlike BisqlFormula, no CALCULATE prefix is added.
            If formula Is Nothing Then Throw New SydadexArgumentoNulo("formula")
            Dim rv As String = formula.TrimStart("="c)
            If rv = "" Then
                Return "null"
            End If
            For Each oc In ObjetosConsulta
                rv = rv.Replace("[" & oc.Id & "]", "[" & oc.CampoAlias & "]")
            Next
            Return rv
        End Function

        Public Function FiltroPostconsultaSQL() As String
            Return FormulaToSql(FiltroPostconsulta)
        End Function

        Public Function EsPivot() As Boolean
            For Each oc In Me.ObjetosConsulta
                If oc.Pivotar Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' Runs with no input filters and passes Nothing to Ejecutar. An exception recorded on the
        ''' task is rethrown; otherwise the task's DataTable is returned.
        ''' </summary>
        Public Function EjecutaTest() As DataTable
            Dim tq As TareaQuery
            tq = NuevaTareaQuery()
            tq.Ejecutar(Nothing)
            If tq.Excepcion IsNot Nothing Then
                Throw tq.Excepcion
            End If
            Return tq.DataTable
        End Function

        Public Function NuevaTareaQuery(filtros As IEnumerable(Of FiltroEntrada)) As TareaQuery
            Dim cp As ConsultaPreparada
            ' The prepared query captures this query together with the input filters, and the task
            ' executes it.
            cp = New ConsultaPreparada(Me, filtros)
            Return New TareaQuery(cp)
        End Function

        Public Function NuevaTareaQuery() As TareaQuery
            ' An empty array is passed, not Nothing, so the prepared query always receives a
            ' filter sequence.
            Return NuevaTareaQuery(New FiltroEntrada() {})
        End Function

        Public Function TodosObjetosConOrdenacionPersonalizada() As IEnumerable(Of ObjetoConsulta)
            ' ToList materialises the matches, so later changes to the collection do not affect
            ' the returned list.
            Return ObjetosConsulta.Where(Function(o) o.ObjetoOrdenacion IsNot Nothing).ToList
        End Function

        ''' <summary>
        ''' Devuelve todos los formatos condicionales explícitos 
        ''' (no los formatos por defecto del tipo)
        ''' </summary>
        Public Function TodosFormatosCondicionales() As IEnumerable(Of FormatoCondicional)
            Dim rv As New List(Of FormatoCondicional)
            ' Objects whose FormatosCondicionales is Nothing are skipped; the rest are appended in
            ' collection order.
            ObjetosConsulta.ToList.ForEach(Sub(oc)
                                               If oc.FormatosCondicionales IsNot Nothing Then
                                                   rv.AddRange(oc.FormatosCondicionales)
                                               End If
                                           End Sub)
            Return rv
        End Function

        Public Function PrimeraDimension() As ObjetoConsulta
            ' Returns the first non-pivoted dimension in collection order, or Nothing if every
            ' dimension is pivoted or none exists.
            For Each oc In ObjetosConsulta
                If oc.TipoObjeto = TiposObjetos.ObjetoDimension And
                        Not oc.Pivotar Then Return oc
            Next
            Return Nothing
        End Function

        Public Function Jerarquias() As IEnumerable(Of JerarquiaConsulta)
            ' Each PrimeraDimension call rescans the objects. An empty list is returned when there
            ' is no such dimension or it has no hierarchies.
            If PrimeraDimension Is Nothing OrElse PrimeraDimension.JerarquiasConsulta Is Nothing Then
                Return New List(Of JerarquiaConsulta)
            End If
            Return PrimeraDimension.JerarquiasConsulta
        End Function

        Public Function DimensionGeografica() As ObjetoConsulta
            ' The first dimension qualifies only when its catalog object is geographic and it has
            ' no hierarchies; otherwise Nothing.
            If PrimeraDimension Is Nothing OrElse PrimeraDimension.Objeto Is Nothing Then Return Nothing
            If Not PrimeraDimension.Objeto.EsDimensionGeografica Then Return Nothing
            If PrimeraDimension.JerarquiasConsulta.Count <> 0 Then Return Nothing
            Return PrimeraDimension
        End Function

        Public Overrides Function Relacionados() As IEnumerable(Of ClaseBase)
            ' The owning catalog is the only related item reported.
            Return {Catalogo()}
        End Function
#End Region
    End Class

    <AttMetaClase(TiposBase.Consultas, TiposBase.Panel)>
    Public NotInheritable Class Consultas
        Inherits ClaseBase
        Implements IEnumerable(Of Consulta)

#Region "- PDLCONSULTAS"
        Public Sub New(padre As Panel)
            ' Panel-owned container; its children are bound to the BI_CONSULTAS table.
            MyBase.New(padre, Nothing)
            Nombre = "Consultas"
            DefineHijos(Repo.Ds.BI_CONSULTAS)
        End Sub

        Public Function Panel() As Panel
            Return Padre()
        End Function

        Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
            Return New Consulta(Me, dr)
        End Function

        Public Overloads Function GetEnumerator() As IEnumerator(Of Consulta) Implements IEnumerable(Of Consulta).GetEnumerator
            ' Each child is cast to Consulta and copied into a new list, so enumeration walks a
            ' snapshot.
            Dim r As New List(Of Consulta)
            For Each i As Consulta In Hijos()
                r.Add(i)
            Next
            Return r.GetEnumerator
        End Function

        Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' The non-generic form enumerates Hijos directly, without the copy.
            Return Hijos.GetEnumerator
        End Function

#End Region


        'Consultas de un catalogo
        Friend Sub New(catalogo As Catalogo, esCatalogo As Boolean)
            ' Catalog-owned container; because of the LeeHijos override it never loads rows.
            MyBase.New(catalogo, Nothing)
            Nombre = "Consultas"
            DefineHijos(Repo.Ds.BI_CONSULTAS)
        End Sub

        Public Function TipoPadre() As TiposBase
            Return Padre.Tipo
        End Function

        Public Function PanelPadre() As Panel
            ' Returns the panel only when the parent is a panel; for a catalog parent it returns
            ' Nothing.
            If TipoPadre() = TiposBase.Panel Then
                Return CType(Padre(), Panel)
            Else
                Return Nothing
            End If
        End Function

        Protected Overrides Sub LeeHijos()
            ' For a catalog parent, the children are marked as read without loading, so the
            ' collection stays empty.
            If TipoPadre() = TiposBase.Catalogo Then
                'Sin hijos.
                HaLeidoHijos = True
            Else
                MyBase.LeeHijos()
            End If
        End Sub

        Public Function NuevaConsulta() As Consulta
            ' The new row gets a fresh Id from Repo and AUTONOMBRE set to True, so its name
            ' follows its objects until one is given. ID_PANEL is set only under a panel. The row
            ' is added to the table before being wrapped.
            Dim rowC As dsBingo.BI_CONSULTASRow = Me.TablaHijosNewRow()
            rowC.ID_CONSULTA = Repo.NuevoId
            rowC.AUTONOMBRE = True
            If Padre.Tipo() = TiposBase.Panel Then
                rowC.ID_PANEL = Padre.Id
            ElseIf Padre.Tipo = TiposBase.Catalogo Then
            End If
            TablaHijosRows.Add(rowC)
            Return New Consulta(Me, rowC)
        End Function

        Public Function Aplicacion() As Aplicacion
            ' Uses the informe's AplicacionEfectiva, unlike Consulta.Aplicacion, which reads
            ' Informe.Aplicacion. A catalog parent gives Nothing.
            If Padre.Tipo = TiposBase.Panel Then
                Return CType(Padre, Panel).Informe.AplicacionEfectiva
            End If
            Return Nothing
        End Function

        Public Function Catalogo() As Catalogos.Catalogo
            ' Under a panel this is the panel's catalog, under a catalog it is the parent itself,
            ' and otherwise Nothing.
            If Padre.Tipo = TiposBase.Panel Then
                Return (CType(Padre, Panel)).Catalogo
            ElseIf Padre.Tipo = TiposBase.Catalogo Then
                Return Padre
            End If
            Return Nothing
        End Function
    End Class

End Namespace
