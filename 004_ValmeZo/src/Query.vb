Imports System.Runtime.CompilerServices
Imports System.Text
Imports Sydadex.Sql
''' <summary> Representación de una consulta base relacional. </summary>
Partial Public Class Query
    Inherits SydadexExpression
    Implements IQuery, IActualizador

    Public Overridable ReadOnly Property AllowChanges As Boolean
        Get
            Return True
        End Get
    End Property

    Private ReadOnly Property IQuery_ParameterDependent As IParameterDependent Implements IQuery.ParameterDependent
        Get
            Return ParameterDependent
        End Get
    End Property


#Disable Warning BC42301 ' Comentario XML con una etiqueta 'param' que no tiene ningún parámetro coincidente en el bloque de declaración de sub asociados.
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Crea una consulta a partir de su definición en eSydadex-Sql.
    ''' </summary>
    ''' <param name="catalog">Catálogo que se utiliza, con los objetos de base de datos, para resolver aliases, etc...</param>
    ''' <param name="sql">Sentencia eSydadex-Sql a partir de la cual se construye la consulta.</param>
    ''' <remarks>
    ''' <para>La sentencia debe conener únicamente una consulta, en sintaxis eSydadex-Sql. En caso de reciicir varias consultas
    ''' para procesar, o código no equivalente, se lanzará excepción y se verá interrumpido el proceso normal de la aplicación.</para>
    ''' Ver también:
    ''' <seealso cref="Sydadex.Sql.ICatalog">Sydadex.Sql.ICatalog</seealso>
    ''' <seealso cref="Sydadex.Sql.ExtensionesDeCatalogo">Sydadex.Sql.ExtensionesDeCatalogo</seealso>
    ''' <seealso cref="Sydadex.Sql.ISydadexTable">Sydadex.Sql.ISydadexTable</seealso>
    ''' <seealso cref="Sydadex.Sql.ISydadexTableCollection">Sydadex.Sql.ISydadexTableCollection</seealso>
    ''' <seealso cref="Sydadex.Sql.ISydadexColumn">Sydadex.Sql.ISydadexColumn</seealso>
    ''' <seealso cref="Sydadex.Sql.ISydadexExpression">Sydadex.Sql.ISydadexExpression</seealso>
    ''' <seealso cref="Sydadex.Sql.ISydadexPredicateColumn">Sydadex.Sql.ISydadexPredicateColumn</seealso>
    ''' <seealso cref="Sydadex.Sql.ISydadexPredicateColumnSet">Sydadex.Sql.ISydadexPredicateColumnSet</seealso>
    ''' <seealso cref="Sydadex.Sql.ISydadexPredicate">Sydadex.Sql.ISydadexPredicate</seealso>
    ''' <seealso cref="Sydadex.Sql.ISydadexSelectOperation">Sydadex.Sql.ISydadexSelectOperation</seealso>
    ''' </remarks>
    Public Sub New(catalog As ICommonCatalog, sql As String)
        Dim x As Sydadex.Sql.SelectStm = Sydadex.Sql.ExtensionesDeCatalogo.ParseSingleSelect(catalog, sql, Nothing)

        ' The Catalog setter runs UpdateCatalog and raises CatalogoCambiado here, while Columns is
        ' still the empty initial collection; the parsed columns are added afterwards.
        Me.Catalog = x.Catalog

        ' Columnas
        Dim newColumns As QueryColumnCollection = Me.NewColumnCollection
        For Each col As ISydadexColumn In x.SydadexColumns
            newColumns.AddColumna(col)
        Next
        Columns = newColumns

        ' Filtros
        If x.Predicates IsNot Nothing Then
            Me._Predicates = New MultiPredicate(x.Predicates) With {.ParentExpression = Me}
        End If

        ' Resto
        Me.IsSelectAll = x.IsSelectAll
        Me.IsSelectDistinct = x.IsSelectDistinct
        Me.IsTop = x.IsTop
        Me.TopLimit = x.TopLimit
        Me.IsPercent = x.IsPercent

        ' The null check comes after every property has been copied, so by now CatalogoCambiado
        ' has already been raised with Nothing.
        If Catalog Is Nothing Then Throw New SydadexException(Language.Literals.UndefinedCatalogInQueryExceptionMessage)
    End Sub

#Enable Warning BC42301 ' Comentario XML con una etiqueta 'param' que no tiene ningún parámetro coincidente en el bloque de declaración de sub asociados.
    ''' <summary> Constructor que crea una Query sin columnas. </summary>
    ''' <param name="c">Catálogo en el que se definirá la consulta.</param>
    Public Sub New(c As ICommonCatalog)
        Me.Catalog = c
        ' A query built empty joins its filters with AND; the parsing constructor keeps whatever
        ' union the parsed predicates carry.
        Me.Predicates.UnionType = Sydadex.Sql.TiposUnionFiltros.AND
    End Sub
    ''' <summary> Realiza una copia exacta de esta Query. </summary>
    Public Function Clone() As Query
        ' Catalog is assigned before RefreshColumnsTypes, so the types are refreshed with the
        ' clone's catalog; the assignment also raises CatalogoCambiado on the clone.
        Dim x As Query = Me.SydadexClone()
        x.Catalog = Me.Catalog
        x.ParameterDependent = Me.ParameterDependent
        x.Columns.RefreshColumnsTypes()
        Return x
    End Function

    Private Property IQuery_Predicates As IEnumerable(Of IQueryPredicateBase) Implements IQuery.Predicates
        Get
            ' With no predicate set, readers get Nothing and assignments are ignored.
            Return Predicates?.SubPredicates
        End Get
        Set(value As IEnumerable(Of IQueryPredicateBase))
            If Predicates IsNot Nothing Then
                Predicates.SubPredicates = value
            End If
        End Set
    End Property

    Public Event CatalogoCambiado As EventHandler

    Public Overrides Property Catalog As ICommonCatalog
        Get
            Return MyBase.Catalog
        End Get
        Set(value As ICommonCatalog)
            ' The base catalog is stored first, then columns and predicates are updated, and only
            ' then is the event raised, so listeners see children already on the new catalog.
            MyBase.Catalog = value
            UpdateCatalog()
            RaiseEvent CatalogoCambiado(Me, System.EventArgs.Empty)
        End Set
    End Property
    Public Sub UpdateCatalog()
        ' Skipped while _IsChangingCatalog is set.
        If Not _IsChangingCatalog Then
            ChangeCatalog(Catalog)
            Me.Columns.ForEach(Sub(col) col.UpdateCatalog())
            Me.Predicates.ChangeCatalog(Catalog)
        End If
    End Sub


    ''' <summary> Obtiene o establece los filtros que limitan el extracto de datos definido por la consulta. </summary>
    Public ReadOnly Property Predicates As MultiPredicate
        Get
            Return _Predicates
        End Get
    End Property

    Private Property IQuery_Columns1 As IEnumerable(Of IQueryColumn) Implements IQuery.Columns1
        Get
            ' Reading always gives Nothing.
            Return Nothing
        End Get
        Set(value As IEnumerable(Of IQueryColumn))
            Columns = value
        End Set
    End Property

    Private Property IQuery_Columns As IEnumerable(Of IQueryColumn) Implements IQuery.Columns
        Get
            Return Columns
        End Get
        Set(value As IEnumerable(Of IQueryColumn))
            ' Every item must be a QueryColumn or the cast throws while the new collection reads
            ' it.
            Columns = NewColumnCollection(value.Cast(Of QueryColumn)())
        End Set
    End Property

    ''' <summary> Colección en la que se almacenan las columnas de salida de la  consulta.</summary>
    ''' <remarks>
    ''' Las columnas sólo se obtienen cuando su propiedad <see cref="ValmeZo.Query.QueryColumn.IsEnabled">IsEnabled</see> sea True.
    ''' </remarks>
    Public Property Columns As QueryColumnCollection
        Get
            Return _Columns
        End Get
        Protected Set(value As QueryColumnCollection)
            _Columns = value
        End Set
    End Property
    Protected Overridable Function NewColumnCollection() As QueryColumnCollection
        Return New QueryColumnCollection(Me)
    End Function
    Protected Overridable Function NewColumnCollection(cols As IEnumerable(Of IQueryColumn)) As QueryColumnCollection
        Return New QueryColumnCollection(Me, cols)
    End Function

    Public ReadOnly Property TopOrderBy As Dictionary(Of QueryColumn, OrderMode)
        Get
            Return _TopOrderBy
        End Get
    End Property
    Private Property IQuery_TopOrderBy As IEnumerable(Of IColumnOrder) Implements IQuery.TopOrderBy
        Get
            Return Me.TopOrderBy.Select(Function(keyvalue) New ColumnOrder With {.ColumnName = keyvalue.Key.AliasInterno, .OrderMode = keyvalue.Value})
        End Get
        Set(value As IEnumerable(Of IColumnOrder))
            ' Clearing comes first, so Nothing leaves the ordering empty. Single throws when no
            ' column, or more than one, has that AliasInterno, and a repeated ColumnName makes Add
            ' throw.
            Me.TopOrderBy.Clear()
            If value IsNot Nothing Then
                For Each c As IColumnOrder In value
                    Dim col = Me.Columns.Single(Function(c1) c1.AliasInterno = c.ColumnName)
                    Me.TopOrderBy.Add(col, c.OrderMode)
                Next
            End If
        End Set
    End Property
    Public Property TopGroupBy As IEnumerable(Of QueryColumn)
        Get
            Return _TopGroupBy
        End Get
        Set(value As IEnumerable(Of QueryColumn))
            _TopGroupBy = value
        End Set
    End Property
    Private Property TopGroupByStr As IEnumerable(Of String) Implements IQuery.TopGroupBy
        Get
            ' Nothing when no grouping is set.
            Return Me.TopGroupBy?.Select(Function(col) col.AliasInterno)
        End Get
        Set(value As IEnumerable(Of String))
            ' ToList resolves the names at once, so an unknown or repeated AliasInterno throws
            ' here, not when the SQL is written.
            Me.TopGroupBy = value?.Select(Function(colName) Me.Columns.Single(Function(c) c.AliasInterno = colName)).ToList
        End Set
    End Property

    ''' <summary> Número de indicadores presentes en la consulta. </summary>
    Public ReadOnly Property NumIndicadores As Integer
        Get
            Return If(Columns Is Nothing, 0, Columns.Indicadores.Count)
        End Get
    End Property

    Public Overrides Function SydadexSql() As String Implements ISydadexSqlStringQuery.SydadexSql
        ' Unlike SydadexSqlSinGuids, this needs a non-null Catalog, because AddGuids is called on
        ' it.
        Return Catalog.AddGuids(SydadexSqlSinGuids)
    End Function

    Public Shared Function OrderByClause(col As QueryColumn, mode As OrderMode)
        Return If(mode = OrderMode.Descending, $"{col.AliasInterno.EncorchetaSiToca()} DESC", col.AliasInterno.EncorchetaSiToca)
    End Function
    ''' <param name="filtroAdicional">Un string con la parte del WHERE generado deseada en la SELECT generada.</param>
    ''' <param name="paramList">Lista de parámetros para añadir como cabecera en <see cref="SydadexSqlSinGuids(String, IEnumerable(Of Parameter))">
    ''' el SydadexSql sin guids</see> de la Select generada.</param>
    Public Function SydadexSqlSinGuids(filtroAdicional As String, paramList As IEnumerable(Of Parameter)) As String
        ' Returns Nothing, not an empty string, when the query has no columns; the count includes
        ' disabled columns.
        If Columns.Count = 0 Then Return Nothing

        Dim sql As New StringBuilder

        ' Parameters go as a header before SELECT.
        If Not paramList.IsNullOrEmpty Then
            sql.AppendLine(paramList.ToQueryHeader)
        End If

        ' SELECT
        sql.AppendLine(SelectClause())

        ' Columnas enabled:
        Dim cols As IEnumerable(Of QueryColumn) = OverrideColumnsOnSelectClause()
        sql.AppendLine(ColumnsClause(cols))

        ' FROM...
        If Catalog Is Nothing Then
            sql.AppendLine("FROM DATABASE")
        Else
            sql.AppendLine($"FROM DATABASE [{Catalog.Name}]")
        End If
        ' WHERE
        Dim strFil As New List(Of String)
        If Predicates IsNot Nothing AndAlso TienePredicados() Then
            ' Only the part of the filters that applies to this query is written; an empty result
            ' adds no WHERE.
            Dim t = Predicates.SydadexSqlThatAppliesTo(Me)
            If Not t.IsNullOrEmpty Then
                strFil.Add(t)
            End If
        End If

        ' Filtro adicional:
        If Not String.IsNullOrEmpty(filtroAdicional) Then
            strFil.Add(filtroAdicional)
        End If

        ' Si tenemos algo, escribimos el WHERE:
        If strFil.Count Then
            sql.AppendLine("WHERE")
            ' Filters are joined with a new line and AND, then indented: "A" and "B" give "A",
            ' then " AND B" on the next line.
            sql.AppendLine(String.Join(vbCrLf & " AND ", strFil).Tabulado)
        End If

        ' ORDER BY:
        Dim ordCols As List(Of QueryColumn) = (From col In Columns Where col.OrderByPosition > 0 Order By col.OrderByPosition).ToList
        If ordCols.Count > 0 Then
            sql.AppendLine("ORDER BY")
            sql.AppendLine(String.Join(", ", ordCols.Select(Function(col) col.OrderBy)))
        End If

        Return sql.ToString
    End Function

    ''' <summary>
    ''' Subclasses can replace the columns written in the column list; disabled ones are still
    ''' skipped.
    ''' </summary>
    Protected Overridable Function OverrideColumnsOnSelectClause() As IEnumerable(Of QueryColumn)
        Return Columns
    End Function
    Public Overridable Function NewColumn() As QueryColumn Implements IQuery.NewColumn
        Return New QueryColumn(Me, String.Empty)
    End Function

    ''' <summary> Devuelve un valor indicando si contiene filtros (predicados).</summary>
    Public Function TienePredicados() As Integer
        Return Predicates.Predicados.Count > 0
    End Function
    Public Function SydadexSqlSinGuids() As String
        Return SydadexSqlSinGuids(Nothing, Nothing)
    End Function


#Disable Warning BC42301 ' Comentario XML con una etiqueta 'returns' que no tiene ningún parámetro correspondiente en el bloque de declaración de propiedad asociado.
    ''' <summary> Indica si la consulta está ordenada de alguna forma (ordinal, no por nombre de columna). </summary>
    ''' <remarks> Se utiliza para determinar si el flujo de datos de una consulta es totalmente secuencial,
    '''  o no está ordenada y no tiene porque ser secuencial. </remarks>

    Public Function EstaOrdenada() As Boolean
        ' Uses the same OrderByPosition rule as the ORDER BY clause.
        Return Columns.Any(Function(col) col.OrderByPosition > 0)
    End Function
#Enable Warning BC42301 ' Comentario XML con una etiqueta 'returns' que no tiene ningún parámetro correspondiente en el bloque de declaración de propiedad asociado.

    Public Property IsPercent As Boolean
    Public Property Name As String

    ''' <summary> Propiedad de uso interno para incluir un SELECT ALL en su SQL. </summary>
    Private _IsSelectAll As Boolean
    Public Property IsSelectAll As Boolean
        Get
            Return _IsSelectAll
        End Get
        Set(value As Boolean)
            ' Raises a change request only when the value actually changes.
            If value <> _IsSelectAll Then
                _IsSelectAll = value
                LanzarSolicitudActualizar(Me, System.EventArgs.Empty)
            End If
        End Set
    End Property
    Public Property IsSelectDistinct As Boolean
    Public Property IsTop As Boolean
    Public Property TopLimit As Integer

    ''' <summary> Devuelve el SQL correspondiente a la SELECT de la Query. </summary>
    Private Function SelectClause() As String
        Dim sqltop As New StringBuilder

        sqltop.Append("SELECT")
        If IsSelectAll Then sqltop.Append(" ALL")
        If IsSelectDistinct Then sqltop.Append(" DISTINCT")

        ' With TopLimit 10, IsPercent, TopGroupBy g and TopOrderBy o Desc this writes "SELECT TOP
        ' 10 PERCENT OVER (PARTITION BY g ORDER BY o DESC)", with g and o as EncorchetaSiToca
        ' returns them.
        If Me.IsTop Then
            sqltop.Append($" TOP {Me.TopLimit}")
            If IsPercent Then sqltop.Append(" PERCENT")

            ' The OVER part is written only when there is a grouping or an ordering; with ordering
            ' alone it reads "OVER ( ORDER BY ...)".
            If (Not TopGroupBy.IsNullOrEmpty) OrElse (Not TopOrderBy.IsNullOrEmpty) Then
                sqltop.Append(" OVER (")
                If Not TopGroupBy.IsNullOrEmpty Then
                    sqltop.Append("PARTITION BY ")
                    sqltop.Append(String.Join(", ", TopGroupBy.Select(Function(col) col.AliasInterno.EncorchetaSiToca)))
                End If

                If Not TopOrderBy.IsNullOrEmpty Then
                    sqltop.Append(" ORDER BY ")
                    sqltop.Append(String.Join(", ", TopOrderBy.Select(Function(colMode) OrderByClause(colMode.Key, colMode.Value))))
                End If
                sqltop.Append(")")
            End If
        End If

        Return sqltop.ToString
    End Function
    Private Shared Function ColumnsClause(columns As IEnumerable(Of QueryColumn)) As String
        Dim strCols As New List(Of String)

        For Each col In columns
            If col.IsEnabled Then
                ' A non-empty Alias only decides whether AS is written; the name written is
                ' AliasInterno.
                If String.IsNullOrEmpty(col.Alias) Then
                    strCols.Add(col.SydadexSql())
                Else
                    strCols.Add($"{col.SydadexSql()} AS [{col.AliasInterno}]")
                End If
                ' A column with a hyperlink field adds a second select item right after it, so one
                ' such column gives two output columns.
                If col.HasHyperlinkFieldDefined Then
                    strCols.Add($"{col.HyperlinkSydadexSql()} AS [{col.HyperlinkColumnAlias}]")
                End If
            End If
        Next

        Return String.Join("," & vbCrLf, strCols).Tabulado()
    End Function

#Region "Filtrar y Ordenar"
    ''' <summary>
    ''' Both fields are WithEvents, so assigning a new MultiPredicate or column collection moves the
    ''' Handles wiring of LanzarSolicitudActualizar to the new instance; replace them only by
    ''' assignment to keep change requests flowing.
    ''' </summary>
    Private WithEvents _Predicates As New MultiPredicate With {.ParentExpression = Me}
#End Region

#Region "Obtener OLD"
    ''' <summary>
    ''' The initializer calls the overridable NewColumnCollection while the base part is being
    ''' built, so a subclass override runs before that subclass's own fields and constructor body
    ''' are set.
    ''' </summary>
    Private WithEvents _Columns As QueryColumnCollection = NewColumnCollection()
    Private ReadOnly _TopOrderBy As New Dictionary(Of QueryColumn, OrderMode)
    Private _TopGroupBy As IEnumerable(Of QueryColumn)

    Public Event SolicitudActualizarEvent As EventHandler Implements IActualizador.SolicitudActualizarEvent
    ''' <summary>
    ''' The sender is passed on unchanged, so listeners get the predicate set, the column
    ''' collection, or this query.
    ''' </summary>
    Private Sub LanzarSolicitudActualizar(sender As Object, e As System.EventArgs) Handles _Predicates.SolicitudActualizarEvent, _Columns.SolicitudActualizarEvent
        RaiseEvent SolicitudActualizarEvent(sender, e)
    End Sub

    ''' <summary> Actúa como un filtro que hace fracasar los datos de una clausula en el caso
    ''' de que una consulta se combine con otra que devuelve datos más restrictivos para
    ''' las columnas y/o filtros que ambas poseen. </summary>
    Public Property EsUnaConsultaFalsaQueSoloContieneFiltros As Boolean = False

    ''' <summary>
    ''' Si se pasa <paramref name="p"/> como un MultiPredicado y esta consulta no tiene alguna columna compatible con el primer
    ''' subpredicado, se devuelve False, incluso en el caso de que en posteriores subpredicados haya alguno compatible.
    ''' </summary>
    <Obsolete("TODO: En el caso de que el predicado sea un Multipredicado, si el primer 'subpredicado' no es compatible se devuelve que ninguno de los demás lo són...")>
    Public Function EsCompatibleCon(p As PredicateBase) As Boolean
        ' A filter-only placeholder query, or no predicate, counts as compatible with anything.
        If EsUnaConsultaFalsaQueSoloContieneFiltros Or p Is Nothing Then
            Return True
        ElseIf TypeOf p Is MultiPredicateBase Then
            Dim mp = DirectCast(p, MultiPredicateBase)
            ' Every subpredicate must be compatible, and an empty multi-predicate returns False.
            For Each sp As IQueryPredicateBase In mp.SubPredicates
                If Not EsCompatibleCon(sp) Then Return False
            Next
            Return mp.SubPredicates.Count > 0
        Else
            For Each col In Me.Columns
                ' Only enabled columns can make a single predicate compatible.
                If col.IsEnabled AndAlso col.EsCompatibleCon(p) Then Return True
            Next
            Return False
        End If
    End Function

    Public Sub ClearColumns()
        Me.Columns.Clear()
    End Sub
    Public Sub ClearPredicates()
        ' Clears only the filter list; the MultiPredicate itself stays in place.
        Predicates.Predicados.Clear()
    End Sub

#End Region

End Class
