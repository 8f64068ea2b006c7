' Turns a query definition plus input filters into the SQL steps needed to run it, then executes
' those steps and returns one DataTable. The constructor calls Pasos(), which builds the whole
' statement through SentenciaSQL() and the clause builders below and splits it with
' DsCommand.DividirEnPasos, caching the result in _Pasos. For a hierarchical query, one SELECT is
' generated per level. An in-memory UNION ALL then links each level to the level above it.
' Execute() runs every step except the in-memory one against the catalog, collects their tables in
' a DataSet and, if there is an in-memory step, runs it over that DataSet. Per-step timing, row
' counts and status icons are kept in DicInfoPasos.
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports Sydadex.BI.Consultas
Imports Sydadex.Sql


Namespace Consultas
Public Class ConsultaPreparada

    ''' <summary>
    ''' Column alias for the row id; the level SELECTs generate it, and AsignarIdSubrogado adds it
    ''' when a result lacks it.
    ''' </summary>
    Public Const AliasColumnaId = "bi_idxxx"
    Public Const AliasColumnaPadreId = "bi_idxxx_padre"
    Public Const AliasColumnaNivel = "bi_nivel"
    ''' <summary>
    ''' Alias of the 1/0 flag column that the post-query filter computes and that the HAVING clause
    ''' then filters on.
    ''' </summary>
    Public Const AliasPostconsulta = "postconsulta"
    Public Const AliasDimGeografica = "bi_id_geografico"

    Public Property ImageStatus As Image = Nothing

    Public Property Log As Framework.Reflection.Log = New Framework.Reflection.Log

    Public Property Consulta As Consulta
    Public Property Filtros As IEnumerable(Of FiltroEntrada)
    ''' <summary>
    ''' Holds any error raised while the steps were built in the constructor, because that error is
    ''' stored here instead of being thrown.
    ''' </summary>
    Public Property ExcepcionInicializacion As Exception

    ''' <summary>
    ''' Only a null filter list throws here. Any failure while building the steps ends up in
    ''' ExcepcionInicializacion and the log, so callers must check that property after construction.
    ''' </summary>
    Public Sub New(c As Consulta, filtrosEntrada As IEnumerable(Of FiltroEntrada))
        If filtrosEntrada Is Nothing Then
            Throw New ArgumentNullException(NameOf(filtrosEntrada))
        End If
        Me.Consulta = c
        Me.Filtros = filtrosEntrada
        CalcularPasosEjecucion()
    End Sub

    Private Sub CalcularPasosEjecucion()
        Try
            Dim t0 = DateTime.Now
            ' Calling Pasos() here builds and caches the SQL steps eagerly, which PasoEnMemoria
            ' depends on because it reads _Pasos directly.
            If Pasos().Count() > 0 Then
                Log.AgregarLog("Tiempo generación SQL: {0} milisegundos.", DateTime.Now.Subtract(t0).TotalMilliseconds.ToString("N0", CultureInfo.CurrentCulture))
            Else
                Throw New SydadexException("No se ha generado ningún paso de ejecución")
            End If

        Catch e As Exception
            Me.ExcepcionInicializacion = e
            Log.AgregarLog("Ha ocurrido un error impervisto durante la generación de la/s sentencia/s SQL.")
            Log.AgregarLog(e.Message)
        End Try
    End Sub

    Private _SentenciaSQL As Sydadex.Sql.ISql

    ''' <summary>
    ''' Builds the statement once and caches it. A hierarchical query becomes one parsed SELECT per
    ''' level, named _NIVEL0, _NIVEL1 and so on, plus an in-memory UNION ALL over those names. Any
    ''' other query becomes a single parsed SELECT named query0.
    ''' </summary>
    Public Function SentenciaSQL() As Sydadex.Sql.ISql
        Dim name = "query"
        Dim index = 0
        If _SentenciaSQL Is Nothing Then
            If TieneJerarquia() Then
                Dim sentencias = SentenciasBiSql().ToList()
                Dim pasos As New List(Of Sydadex.Sql.ISql)
                For Each s In sentencias
                    index = sentencias.IndexOf(s)
                    Dim paso = Me.Consulta.Catalogo.ParseSingleSelect(s, name & index)
                    ' The step name becomes the table name in the materialized DataSet, which is
                    ' what the in-memory UNION refers to.
                    paso.Nombre = AliasWithNivel(index)
                    pasos.Add(paso)
                Next

                Dim sb As New System.Text.StringBuilder
                ' One SELECT per level, each joined to its parent level, combined into a single
                ' in-memory statement with UNION ALL.
                Dim niveles = Enumerable.Range(0, pasos.Count).ToList.ConvertAll(Of String)(AddressOf SelectNivelEnSentenciaInMemoryUnionJerarquias)
                sb.AppendLine(String.Join(vbCrLf & "UNION ALL" & vbCrLf, niveles))

                _SentenciaSQL = Sydadex.Sql.DsCommand.CreateSQL(pasos, sb.ToString())
            Else
                _SentenciaSQL = Me.Consulta.Catalogo.ParseSingleSelect(SentenciaBingoSql(), name & index)
            End If
        End If
        Return _SentenciaSQL
    End Function

    Private _Pasos As List(Of Sydadex.Sql.ISql)


    ''' <summary>
    ''' Validates the query and picks the SQL dialect before splitting. Because _Pasos is assigned
    ''' before the validation throws, a later call after a failed first call returns an empty list
    ''' rather than throwing again.
    ''' </summary>
    Public Function Pasos() As IEnumerable(Of Sydadex.Sql.ISql)
        If _Pasos Is Nothing Then
            _Pasos = New List(Of Sydadex.Sql.ISql)
            If Consulta.Catalogo Is Nothing Then
                Throw New SydadexException("Consulta mal definida. Esta consulta no pertenece a ningún catálogo.")
            End If
            If TieneJerarquia() And Consulta.EsConsultaPivotada Then
                Throw New SydadexException("No está soportado el uso de columnas jerárquicas y columnas pivotadas en la misma consulta.")
            End If
            If TieneJerarquia() And TieneFiltroPostConsulta() Then
                Throw New SydadexException("No está soportado el uso conjunto de columnas jerárquicas y filtros postconsulta")
            End If
            Dim ansi92 = Me.Consulta.Catalogo.Ansi92
            Dim admiteWith = Me.Consulta.Catalogo.AdmiteWith
            ' Dialect choice: a cube catalog uses Biql; a catalog with WITH support and ANSI-92
            ' uses Ansi99; ANSI-92 alone uses Ansi92; anything else uses Basico.
            Dim tipo92 As Sql.VersionSql
            If Me.Consulta.Catalogo.EsCubo Then
                tipo92 = Sql.VersionSql.Biql
            ElseIf admiteWith And ansi92 Then
                tipo92 = Sql.VersionSql.Ansi99
            ElseIf ansi92 Then
                tipo92 = Sql.VersionSql.Ansi92
            Else
                tipo92 = Sql.VersionSql.Basico
            End If

            _Pasos.AddRange(Sydadex.Sql.DsCommand.DividirEnPasos(Me.SentenciaSQL, tipo92))
        End If
        Return _Pasos
    End Function


    Private Function AliasWithNivel(nivel As Integer) As String
        Return "_NIVEL" & nivel
    End Function


    ''' <summary>
    ''' Builds one branch of the UNION ALL. Level 0 gets a null parent id aliased bi_idxxx_padre.
    ''' Each deeper level takes the bi_idxxx of the level above as its parent, and that column lines
    ''' up with bi_idxxx_padre by position in the union. For example, nivel=2 gives SELECT
    ''' _NIVEL2.*,_NIVEL1.bi_idxxx FROM _NIVEL2 INNER JOIN _NIVEL1 ON
    ''' _NIVEL2.bi_nivel0=_NIVEL1.bi_nivel0 AND _NIVEL2.bi_nivel1=_NIVEL1.bi_nivel1 AND ...
    ''' </summary>
    Private Function SelectNivelEnSentenciaInMemoryUnionJerarquias(nivel As Integer) As String
        Dim nr = AliasWithNivel(nivel)
        Dim ns = AliasWithNivel(nivel - 1)

        Dim sb As New System.Text.StringBuilder
        If nivel = 0 Then
            sb.AppendLine(StringUtils.Format("SELECT {0}.*,cast(null as integer) as {1}", nr, ConsultaPreparada.AliasColumnaPadreId))
            sb.Append(StringUtils.Format("FROM {0}", nr))
        Else
            sb.AppendLine(StringUtils.Format("  SELECT {0}.*,{1}.{2}", nr, ns, ConsultaPreparada.AliasColumnaId))
            sb.AppendLine(StringUtils.Format("  FROM {0}", nr))

            'Vemos si dos niveles contiguos tienen clave compuesta (más de una columna de ligazón)
            Dim ligazonesNivel As New List(Of String)
            ' One equality per column bi_nivel0 up to bi_nivel{nivel-1}; for example, nivel=1
            ' yields only the bi_nivel0 condition.
            ligazonesNivel.AddRange(Enumerable.Range(0, nivel).ToList.ConvertAll(Of String)(Function(i) StringUtils.Format("{0}.bi_nivel{2}={1}.bi_nivel{2}", nr, ns, i)))
            ' Every dimension other than the first must also match, so a child row only links to
            ' the parent that has the same values on those dimensions.
            Dim objetosJerarquia = Consulta.ObjetosConsulta.Where(Function(oc) oc IsNot PrimeraDimension() And oc.EsDimension()).ToList
            ligazonesNivel.AddRange(objetosJerarquia.ConvertAll(Of String)(Function(oc) StringUtils.Format("{0}.{2}={1}.{2}", nr, ns, oc.CampoAlias)))

            sb.Append(StringUtils.Format("  INNER JOIN {0} ON {1}", ns, String.Join(" AND ", ligazonesNivel)))
        End If
        Return sb.ToString
    End Function

    Public Function PrimeraDimension() As ObjetoConsulta
        Return Me.Consulta.PrimeraDimension
    End Function

#Region "Pasos de ejecución"

    ''' <summary>
    ''' A query is hierarchical when it has at least one hierarchy; that choice switches between the
    ''' single-statement path and the per-level path everywhere.
    ''' </summary>
    Public Function TieneJerarquia() As Boolean
        Return Jerarquias.Count <> 0
    End Function

    Public Function Jerarquias() As IEnumerable(Of JerarquiaConsulta)
        Return Me.Consulta.Jerarquias
    End Function

    'Agrupa las sentencias sql de cada nivel en la jerarquía
    Public Function SentenciasBiSql() As IEnumerable(Of String)
        If TieneJerarquia() Then
            ' Levels run from 0 to Jerarquias.Count, so two hierarchies produce three level
            ' statements (0, 1, 2).
            Return Enumerable.Range(0, Jerarquias.Count + 1).ToList.ConvertAll(Of String)(AddressOf SentenciaNivel).ToList
        Else
            Return {SentenciaBingoSql()}
        End If
    End Function

    ''' <summary>
    ''' Only valid for a non-hierarchical query, and unlike the level statements it includes the
    ''' ORDER BY.
    ''' </summary>
    Public Function SentenciaBingoSql() As String

        If TieneJerarquia() Then
            Throw New SydadexException("Esta consulta tiene una jerarquía.")
        End If

        'Generamos la sentencia sql del paso principal
        Dim sb As New System.Text.StringBuilder
        sb.Append(ClausulaSelect)
        sb.Append(ClausulaFrom)
        sb.Append(ClausulaWhere)
        sb.Append(ClausulaHaving)
        sb.Append(ClausulaOrderBy)
        Return sb.ToString
    End Function


    ''' <summary>
    ''' Same FROM, WHERE and HAVING as the flat statement but without ORDER BY, since levels are
    ''' later merged by the UNION.
    ''' </summary>
    Private Function SentenciaNivel(nivel As Integer) As String

        Dim sb As New System.Text.StringBuilder
        sb.Append(ClausulaSelect(nivel))
        sb.Append(ClausulaFrom)
        sb.Append(ClausulaWhere)
        sb.Append(ClausulaHaving)
        Return sb.ToString
    End Function



#End Region


#Region "Métodos auxiliares"

    ''' <summary>
    ''' Each query object becomes "Biql AS CampoAlias", followed by the sort, conditional-format,
    ''' post-filter and geographic columns. SELECT ALL is used when MostrarTodos is set.
    ''' </summary>
    Private Function ClausulaSelect() As String
        Dim columnas As New List(Of String)
        columnas.AddRange(Me.Consulta.ObjetosConsulta.ToList.ConvertAll(Of String)(Function(oc) StringUtils.Format("{0} AS {1}", oc.Biql, oc.CampoAlias)))
        columnas.AddRange(ColumnasCalculosYformatos)
        columnas.AddRange(ColumnasGeograficas)

        Dim sb As New System.Text.StringBuilder
        sb.AppendLine("SELECT" & IIf(Consulta.MostrarTodos, " ALL", ""))
        sb.AppendLine("  " & String.Join("," & vbCrLf & "  ", columnas))
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Adds the geographic column only when both the geographic dimension and its object exist;
    ''' otherwise it returns an empty list so nothing is appended.
    ''' </summary>
    Private Function ColumnasGeograficas() As IEnumerable(Of String)
        Dim ocGeografico = Consulta.DimensionGeografica
        If ocGeografico IsNot Nothing AndAlso ocGeografico.Objeto IsNot Nothing Then
            Return {String.Format("{0} AS {1}", ocGeografico.Objeto.ClausulaDimGeografica, ConsultaPreparada.AliasDimGeografica)}
        Else
            Return New List(Of String)
        End If
    End Function

    ''' <summary>
    ''' Adds the extra columns that sorting and conditional formatting need. These columns appear in
    ''' both the flat SELECT and every level SELECT.
    ''' </summary>
    Private Function ColumnasCalculosYformatos() As IEnumerable(Of String)
        Dim columnas As New List(Of String)
        columnas.AddRange(Me.Consulta.TodosObjetosConOrdenacionPersonalizada.ToList.ConvertAll(Of String)(Function(oc) StringUtils.Format("{0} AS {1}", oc.ObjetoOrdenacion.IdentificadorEncorchetado, oc.CampoAliasOrdenacion)))
        columnas.AddRange(Me.Consulta.TodosFormatosCondicionales.ToList.ConvertAll(Of String)(Function(fc) StringUtils.Format("{0} AS {1}", fc.FormulaBisql, fc.CampoAlias)))

        If TieneFiltroPostConsulta() Then
            ' The post-query condition is turned into a 1/0 column here, and ClausulaHaving keeps
            ' only rows where it is 1.
            columnas.Add(StringUtils.Format("CALCULATE iif({0},1,0) AS {1}", Consulta.FiltroPostconsultaSQL, AliasPostconsulta))
        End If
        Return columnas
    End Function

    ''' <summary>
    ''' Builds the SELECT for one hierarchy level. Hierarchies with Posicion up to nivel contribute
    ''' real columns, and deeper ones contribute nulls. The last of those drives which value fills
    ''' the first dimension's column.
    ''' </summary>
    Private Function ClausulaSelect(nivel As Integer) As String

        Dim jerarquiasNivel = Jerarquias.Where(Function(j) j.Posicion <= nivel).ToList
        Dim jerarquiasDerivadas = Jerarquias.Where(Function(j) j.Posicion > nivel).ToList

        Dim jerarquiaPrimeraDimensionNivel = jerarquiasNivel.LastOrDefault

        Dim columnas As New List(Of String)
        columnas.Add(StringUtils.Format("CALCULATE {0} AS {1}", nivel, AliasColumnaNivel))
        ' When no hierarchy has Posicion <= nivel, the first dimension column takes the first
        ' hierarchy's level-0 alias and its parent sort object.
        If jerarquiaPrimeraDimensionNivel Is Nothing Then
            columnas.Add(StringUtils.Format("CALCULATE {0} AS {1}", "0+RowNumber()", AliasColumnaId))
            columnas.Add(StringUtils.Format("CALCULATE {0} AS {1}", Jerarquias.First.JerarquiasConsulta.CampoAliasNivel0, PrimeraDimension.CampoAlias))
            columnas.Add(StringUtils.Format("{0} AS {1}", Jerarquias.First.JerarquiasConsulta.ObjetoOrdenacionPadre.IdentificadorEncorchetado, PrimeraDimension.CampoAliasOrdenacion))
        Else
            ' Each level's ids are offset by a million per level, so nivel=2 gives
            ' 2000000+RowNumber() and ids 2000001, 2000002 and so on. Levels therefore stay
            ' distinct while a level returns fewer than 1000000 rows.
            columnas.Add(StringUtils.Format("CALCULATE {0} AS {1}", nivel & "000000+RowNumber()", AliasColumnaId))
            columnas.Add(StringUtils.Format("CALCULATE {0} AS {1}", jerarquiaPrimeraDimensionNivel.CampoAlias, PrimeraDimension.CampoAlias))
            columnas.Add(StringUtils.Format("{0} AS {1}", jerarquiaPrimeraDimensionNivel.ObjetoOrdenacion.IdentificadorEncorchetado, PrimeraDimension.CampoAliasOrdenacion))
        End If
        ' The first dimension's own value is always exposed under the level-0 alias, whatever the
        ' level.
        columnas.Add(StringUtils.Format("{0} AS {1}", Me.PrimeraDimension.Objeto.IdentificadorEncorchetado, Jerarquias.First.JerarquiasConsulta.CampoAliasNivel0))

        'Las columnas de los niveles inferiores se cargan a nulos
        columnas.AddRange(jerarquiasNivel.ConvertAll(Of String)(Function(j) StringUtils.Format("{0} AS {1}", j.Objeto.IdentificadorEncorchetado, j.CampoAlias)))
        columnas.AddRange(jerarquiasDerivadas.ConvertAll(Of String)(Function(j) StringUtils.Format("CALCULATE null AS {0}", j.CampoAlias)))
        ' The first dimension is skipped here because the level-specific columns above already
        ' supply it.
        columnas.AddRange(Me.Consulta.ObjetosConsulta.Where(Function(oc) oc IsNot PrimeraDimension).ToList.ConvertAll(Of String)(Function(oc) StringUtils.Format("{0} AS {1}", oc.Biql, oc.CampoAlias)))

        columnas.AddRange(ColumnasCalculosYformatos)

        Dim s = "SELECT" & vbCrLf & "  " & String.Join("," & vbCrLf & "  ", columnas) & vbCrLf
        Return s

    End Function
    ''' <summary>
    ''' Every statement reads from the catalog named in brackets; no other source is ever added.
    ''' </summary>
    Private Function ClausulaFrom() As String
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine(StringUtils.Format("FROM DATABASE [{0}]", Me.Consulta.Catalogo.Nombre))
        Return sb.ToString
    End Function


    ''' <summary>
    ''' Combines the active catalog filters with the input filters, drops blank ones, removes exact
    ''' duplicates and joins the rest with AND. It returns an empty string when nothing remains.
    ''' </summary>
    Private Function ClausulaWhere() As String
        Dim columnas As New List(Of String)
        columnas.AddRange(Me.Consulta.FiltrosConsulta.SubFiltrosConsultas.Where(Function(fc) fc.EsDeCatalogo And fc.Activo).Select(Function(fc) fc.ClausulaBiql))
        columnas.AddRange(Me.Filtros.Select(Function(fe) fe.ClausulaBisql))

        columnas.RemoveAll(Function(s) String.IsNullOrEmpty(s.Trim))
        If columnas.Count <> 0 Then
            Return "WHERE" & vbCrLf & "  " & String.Join(vbCrLf & "  AND ", columnas.Distinct) & vbCrLf
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Active column-level filters plus the post-query flag test, handled like ClausulaWhere:
    ''' blanks dropped, duplicates removed, joined with AND.
    ''' </summary>
    Private Function ClausulaHaving() As String
        Dim columnas As New List(Of String)
        columnas.AddRange(Me.Consulta.FiltrosConsulta.SubFiltrosConsultas.Where(Function(fc) fc.EsDeColumna And fc.Activo).Select(Function(fc) fc.ClausulaBiql))
        If TieneFiltroPostConsulta() Then
            columnas.Add(StringUtils.Format("{0}=1", AliasPostconsulta))
        End If
        columnas.RemoveAll(Function(s) String.IsNullOrEmpty(s.Trim))
        If columnas.Count <> 0 Then
            Return "HAVING" & vbCrLf & "  " & String.Join(vbCrLf & "  AND ", columnas.Distinct) & vbCrLf
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' True only when the flag is set and the post-query expression is not just whitespace.
    ''' </summary>
    Public Function TieneFiltroPostConsulta() As Boolean
        Return Me.Consulta.TieneFiltroPostconsulta AndAlso Not String.IsNullOrEmpty(Me.Consulta.FiltroPostconsulta.Trim)
    End Function

    Private Function ClausulaOrderBy() As String
        ' Orderings whose Bisql is null or empty are left out; if none remain, no ORDER BY is
        ' emitted.
        Dim parsed = Me.Consulta.OrdenacionesConsulta.Select(Function(o) New With {o, .s = o.Bisql}).Where(Function(a) Not String.IsNullOrEmpty(a.s)).Select(Function(a) a.s)
        Dim columnas As List(Of String) = parsed.ToList
        If columnas.Count = 0 Then
            Return String.Empty
        Else
            Return "ORDER BY" & vbCrLf & "  " & String.Join("," & vbCrLf & "  ", columnas) & vbCrLf
        End If
    End Function

#End Region


    ''' <summary>
    ''' These two values are passed to the catalog for every SQL step.
    ''' </summary>
    Public Property MaxNumRegistros As Integer = 1000000
    Public Property SegundosTimeout As Integer = 100
    ''' <summary>
    ''' Picks the step to run over the materialized tables. For a cube, it is the one and only step,
    ''' and Single throws otherwise. For other catalogs, it is the last step when there are at least
    ''' two, and Nothing when there is one.
    ''' </summary>
    Public Function PasoEnMemoria() As Sydadex.Sql.ISql
        If Me.Consulta.Catalogo.EsCubo Then
            Return _Pasos.Single
        Else
            If _Pasos.Count < 2 Then
                Return Nothing
            Else
                Return _Pasos.ToArray().Last
            End If
        End If
    End Function

    ''' <summary>
    ''' Keyed by step object; EjecutarSentencia creates an entry the first time a step runs.
    ''' </summary>
    Public DicInfoPasos As New Dictionary(Of Sydadex.Sql.ISql, InfoPaso)
    Public Function Execute() As DataTable

        ' A catalog whose profile is Oculto is refused before anything runs.
        If Consulta.Catalogo.Perfil = Aplicaciones.PerfilesPredeterminados.Oculto Then
            Throw New SydadexException($"No tiene acceso al catálogo '{Consulta.Catalogo.Nombre}'. Consulte con el administrador del sistema")
        End If

        If Pasos.Count = 0 Then
            Throw New SydadexException("Consulta mal definida.")
        End If

        Dim t0 = DateTime.Now

        Dim dsMaterializadas As DataSet
        Dim pasosEnMemoria As DataTable

        'Lanzamos las sentencias sql uno a uno
        If Consulta.Catalogo.EsCubo Then
            dsMaterializadas = Consulta.Catalogo.Cubo.ds
        Else
            ' When PasoEnMemoria is Nothing, nothing is excluded and every step goes to the
            ' database.
            Dim pasosAsql = Pasos.Except({PasoEnMemoria()})
            dsMaterializadas = New DataSet
            ' An invariant locale keeps in-memory comparisons and formatting independent of the
            ' user's culture.
            dsMaterializadas.Locale = CultureInfo.InvariantCulture
            For Each sql As ISql In pasosAsql

                Dim t = EjecutarSentencia(sql)
                t.TableName = sql.Nombre
                dsMaterializadas.Tables.Add(t)
                ' Only with several database steps is the step name appended, such as "SQL
                ' (_NIVEL1)", so the entries can be told apart.
                If pasosAsql.Count <> 1 Then
                    Dim infoPaso = DicInfoPasos(sql)
                    infoPaso.Nombre = $"{infoPaso.Nombre} ({sql.Nombre})"
                End If
            Next
        End If

        ' With no in-memory step, the only database table is the result.
        If PasoEnMemoria() Is Nothing Then
            pasosEnMemoria = dsMaterializadas.Tables(0)
        Else
            pasosEnMemoria = EjecutarSentencia(PasoEnMemoria(), dsMaterializadas)
        End If
        ' Level results already carry bi_idxxx, so only flat results get numbered here.
        AsignarIdSubrogado(pasosEnMemoria)

        Log.AgregarLog("Tiempo total: {0} segundos.", DateTime.Now.Subtract(t0).TotalSeconds.ToString("N2", CultureInfo.CurrentCulture))
        ImageStatus = Framework.General.Graficos.IcoOK16
        Return pasosEnMemoria

    End Function

    ''' <summary>
    ''' Adds an integer bi_idxxx column at position 0 and numbers rows 1, 2, 3 in their current
    ''' order. A table that already has that column is left untouched.
    ''' </summary>
    Private Sub AsignarIdSubrogado(ByVal dt As DataTable)

        If dt.Columns.Contains(AliasColumnaId) Then
            Exit Sub
        End If

        Dim col As New DataColumn(AliasColumnaId, GetType(Integer))
        dt.Columns.Add(col)
        col.SetOrdinal(0)

        Dim index As Integer = 1
        For Each row As DataRow In dt.Rows
            row(col) = index
            index = index + 1
        Next row

    End Sub

    Private Function EjecutarSentencia(paso As Sydadex.Sql.ISql) As DataTable
        Return EjecutarSentencia(paso, Nothing)
    End Function

    Private Function EjecutarSentencia(paso As Sydadex.Sql.ISql, dsMemoria As DataSet) As DataTable
        ' A step seen for the first time gets a fresh InfoPaso. A repeated run of the same step
        ' reuses its entry.
        If Not DicInfoPasos.ContainsKey(paso) Then
            DicInfoPasos.Add(paso, New InfoPaso)
        End If
        Dim infoPaso = DicInfoPasos(paso)

        ' Unnamed steps are logged as "En memoria".
        Dim nombrePaso = If(String.IsNullOrEmpty(paso.Nombre), "En memoria", paso.Nombre)
        Log.AgregarLog(StringUtils.Format("Inicio paso '{0}'", nombrePaso))
        Dim queryEnMemoria As Boolean = (dsMemoria IsNot Nothing)
        Dim t0 = DateTime.Now
        Dim dt As DataTable
        ' Single quotes in the user name are doubled before the @USER token is replaced, so the
        ' name stays a valid SQL string literal. When no user is connected, Replace with Nothing
        ' simply removes the token.
        Dim usuario As String = Consulta.Repo.NombreUsuarioConectado
        If usuario IsNot Nothing Then
            usuario = usuario.Replace("'", "''")
        End If
        Dim sql As String = paso.SQL.Replace("@USER", usuario)
        Try

            If Not queryEnMemoria Then
                ' Database steps are capped by MaxNumRegistros rows and SegundosTimeout seconds;
                ' in-memory steps run against the DataSet with no such limit.
                dt = Consulta.Catalogo.ExecuteQuery(sql, MaxNumRegistros, SegundosTimeout)
                infoPaso.Nombre = "SQL"
            Else
                dt = Sydadex.Db.DsCommand.ExecuteToTable(sql, dsMemoria)
                infoPaso.Nombre = "En memoria"
            End If

            Dim listaSinEsquemas = dt.Columns.Cast(Of Object).ToList.ConvertAll(Of DataColumn)(Function(dc) CType(dc, DataColumn))
            ' Strips any qualifier from column names, so "_NIVEL1.bi_idxxx" becomes "bi_idxxx".
            ' Later code can then find columns by their bare alias.
            listaSinEsquemas.ForEach(Sub(dc As DataColumn) dc.ColumnName = dc.ColumnName.Split(New Char() {"."c}).Last)

        Catch ex As Exception
            Log.AgregarLog(StringUtils.Format("Error durante la ejecución del paso '{0}'", nombrePaso))
            infoPaso.Log.AgregarLog(ex.Message)
            ' The error icon is set on both the step and the whole query before the exception
            ' propagates to Execute's caller.
            infoPaso.ImageStatus = Framework.General.Graficos.IcoError16()
            Me.ImageStatus = Framework.General.Graficos.IcoError16()
            Throw ex

        Finally
            ' Runs on success and failure alike, so every attempted step records its elapsed time.
            infoPaso.Log.AgregarLog("Tiempo ejecución: {0} segundos.", DateTime.Now.Subtract(t0).TotalSeconds.ToString("N2", CultureInfo.CurrentCulture))
        End Try

        ' Reached only on success, because the catch always rethrows.
        infoPaso.NumFilas = dt.Rows.Count()
        infoPaso.ImageStatus = Framework.General.Graficos.IcoOK16
        Return dt

    End Function

End Class


End Namespace
