/*
 * Turns a parsed SELECT node into SQL. ToSql renders the select list directly, or goes through
 * BuildQuery when the context is a subquery. BuildQuery picks a source by whether the FROM clause
 * is database backed, then wraps it with aggregate, post-filter and ORDER BY layers. For
 * database-backed sources, BuildFromQuery leads to BuildSelectQuery: GetColumnEntries feeds
 * GetGroups, each group builds a subquery, and ChooseQuery combines them into a dimension,
 * absence, unified or single query. The instance keeps cached column entries and groups, a prefix,
 * and memoized join checks; SetScope resets only the group cache.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Microsoft.VisualBasic;

namespace Sydadex.Sql
{
				public partial class SelectStm : ScriptNode, ISydadexConsulta, IExpression
				{
								/// <summary>
								/// Items of the SELECT list; both ToSql and GetSourceEntries read
								/// them.
								/// </summary>
								internal readonly ColumnSelection selectList;
								/// <summary>
								/// Set only by the two-argument constructor; GetQueryDefinition
								/// falls back to it, and ToSql renders it in place of the body
								/// clauses.
								/// </summary>
								internal readonly IScriptLines wrappedQuery;
								/// <summary>
								/// When null, DatabaseName and Catalogo return null and
								/// IsDatabaseBacked returns false.
								/// </summary>
								internal SelectJoins fromClause;
								/// <summary>
								/// WHERE scope; GetPredicateSource exposes its filters, or null
								/// when it is absent.
								/// </summary>
								internal SubqueryScope predicateSource;
								internal readonly KeyColumnList groupByClause;
								internal readonly GroupNode havingClause;
								internal ItemWrapper2 orderByClause;
								/// <summary>
								/// Preferred over wrappedQuery by GetQueryDefinition.
								/// </summary>
								internal NamedTable queryDefinition;

								public string DatabaseName {
												// Null when either the FROM clause or its database
												// is missing.
												get { return fromClause == null || fromClause.Database == null ? null : fromClause.Database.Name; }
								}

								public ISnowflakeTable SnowFlake()
								{
												// Assumes fromClause has been set.
												return fromClause.GetSnowFlake();
								}

								/// <summary>
								/// Every destination ever asked about for each source table,
								/// whether or not it connects.
								/// </summary>
								private Dictionary<ITabla, List<ITabla>> joinedTables = new Dictionary<ITabla, List<ITabla>>();
								/// <summary>
								/// Only the destinations that RelationPathHelper.Connects
								/// confirmed; keys are added together with joinedTables, so the
								/// lookup in the else branch always finds the source.
								/// </summary>
								private Dictionary<ITabla, List<ITabla>> validatedJoins = new Dictionary<ITabla, List<ITabla>>();

								/// <summary>
								/// Chequea si existe una relación física.<br/>
								/// True: guarda en memoria las relaciones físicas para esta tabla.<br/>
								/// False: guarda en memoria las relaciones falsas para esta tabla.
								/// </summary>
								/// <param name="tablaSource"></param>
								/// <param name="tablaDest"></param>
								/// <returns></returns>
								internal bool AddJoinPair(ITabla tablaSource, ITabla tablaDest)
								{
												// A null destination is neither checked nor
												// recorded.
												if (tablaDest == null)
																return false;

												if (!joinedTables.ContainsKey(tablaSource)) {
																joinedTables.Add(tablaSource, new List<ITabla>());
																validatedJoins.Add(tablaSource, new List<ITabla>());
												}

												// The first request for a pair calls Connects and
												// memoizes the answer; a repeat answers from
												// validatedJoins. Example: AddJoinPair(A,B) twice
												// calls Connects once. (A,B) and (B,A) are separate
												// entries.
												if (!joinedTables[tablaSource].Contains(tablaDest)) {
																joinedTables[tablaSource].Add(tablaDest);
																var ret = RelationPathHelper.Connects(tablaSource, Catalogo(), tablaDest);

																if (ret)
																				validatedJoins[tablaSource].Add(tablaDest);

																return ret;
												} else {
																return validatedJoins[tablaSource].Contains(tablaDest);
												}
								}

								/// <summary>
								/// Obtiene las relaciones entre 
								/// también las implícitas, en base a los alias
								/// </summary>
								/// <param name="tabla"></param>
								/// <param name="entrantes"></param>
								/// <returns></returns>
								internal static IEnumerable<IRelacion> FindRelations(ICatalogo catalogo, ITabla tabla, IEnumerable<TableReference> entrantes)
								{
												// Each call builds a new JoinPathFinder and returns
												// its Relations.
												var buscador = new JoinPathFinder(catalogo, tabla, entrantes);
												return buscador.Relations;
								}

								internal string GetPrefix()
								{
												return prefix;
								}

								internal void SetPrefix(string value)
								{
												prefix = value;
								}

								public string PrefijoWithEfectivo()
								{
												string prefijo = GetPrefix();
												// Only when the parent select sits in an
												// AliasedSelect holding more than one select is the
												// prefix extended with its 1-based position.
												// Example: the third select of three gets position 3
												// formatted in front of the prefix.
												if ((GetParentSelect().GetParent() is AliasedSelect)) {
																var padre = (AliasedSelect)GetParentSelect().GetParent();
																if (padre.GetSelects().Count() > 1) {
																				prefijo = string.Format(Messages.cqf(-594353881), (padre.GetSelects().ToList().IndexOf(GetParentSelect()) + 1)) + prefijo;
																}

												}

												return prefijo;
								}

								public bool MostrarAusencias()
								{
												// True only when the FROM clause is database backed
												// and the query definition's dlw equals that message
												// value.
												return fromClause.IsDatabaseBacked() && GetQueryDefinition().dlw == Messages.cqf(-594365315) ? true : false;
								}

								internal IEnumerable<ColumnProjection> GetColumnKeys()
								{
												// Columns without an identifier expression are
												// skipped; the list is materialised.
												return ColumnSources().Where(c => c.GetIdentifierExpression() != null).Select(c => c.GetIdentifierExpression()).ToList();
								}

								internal ParentScope GetScope()
								{
												return scope;
								}

								internal void SetScope(ParentScope value)
								{
												// Clears the cached groups so the next GetGroups
												// call rebuilds them; cachedColumnEntries is kept.
												scope = value;
												groupCache = null;
								}

								internal CompositePredicate GetParentSource()
								{
												// Null when there is no scope or the scope has no
												// WHERE.
												if (GetScope() == null || GetScope().Where == null)
																return null;

												return GetScope().Where.filters;
								}

								internal CompositePredicate GetPredicateSource()
								{
												return predicateSource == null ? null : predicateSource.filters;
								}

								public bool EsSelectAsterisco()
								{
												// False when there is no query definition.
												if (GetQueryDefinition() == null || !GetQueryDefinition().IsSelectAll) {
																return false;
												}

												return true;
								}

								public bool EstaEnSubquery()
								{
												// True only when the grandparent node is a JoinNode.
												if (GetParent() == null || (!(GetParent().GetParent() is JoinNode)))
																return false;

												return true;
								}

								public IEnumerable<Column> ColumnSources()
								{
												return GetQueryDefinition().Columns();
								}

								internal bool HasCalculatedColumns()
								{
												// True when at least one column is calculated;
												// WrapWithAlias relies on this to decide whether to
												// wrap.
												return GetQueryDefinition().Columns().Where(c => c.IsCalculated).Count() != 0;
								}

								internal NamedTable GetQueryDefinition()
								{
												// The directly held definition wins over the one of
												// the wrapped query; null when neither exists, and
												// callers such as ColumnSources dereference the
												// result.
												if (queryDefinition != null)
																return queryDefinition;

												if (wrappedQuery != null)
																return wrappedQuery.GetQueryDefinition();

												return null;
								}

								internal override IEnumerable<ScriptNode> GetChildNodes()
								{
												// Lists every clause and the wrapped query as
												// children.
												return TrimNodesList(selectList, queryDefinition, fromClause, predicateSource, groupByClause, havingClause, orderByClause, wrappedQuery);
								}

								internal IEnumerable<Column> GetPlainColumns()
								{
												var dims = GetQueryDefinition().Columns().Where(c => !c.IsCalculated).ToList();

												return dims;
								}

								/// <summary>
								/// Without calculated columns the input is returned unchanged and
								/// alias is ignored. Otherwise the input is named alias and an
								/// outer statement selects each column's reference SQL from it.
								/// Having clauses where etr() is true and buy() is false become its
								/// conditions, and the result is marked with eva(true).
								/// </summary>
								internal SqlNode WrapWithAlias(SqlNode consulta, string alias)
								{
												//ho hay ads
												if (!HasCalculatedColumns())
																return consulta;

												consulta.Nombre = alias;
												var sentencia = new CompositeStatement();
												sentencia.Add(new NamedMessage(GetQueryDefinition().Columns().Select(c => c.GetReferenceSql())));
												sentencia.Add((IClause)new TableReference3(Messages.cqf(-594372229) + consulta.Nombre + Messages.cqf(-594372237)));

												//Joins con columnas de otro select.
												if (havingClause != null) {
																var clausulasJoin = havingClause.GetClauses().Where(c => c.etr() && !c.buy()).ToList();
																sentencia.Add(new StringListClause(clausulasJoin.ConvertAll<string>(c => c.SQL())));
												}

												var resultado = new SqlNode(new SqlNode[] { consulta }, (ISql)sentencia);
												resultado.eva(true);
												return resultado;
								}

								internal IEnumerable<ExpressionNode2> GetColumnEntries()
								{
												// Built once from the entries of the plain columns.
												// With a WHERE present, Union also drops duplicates,
												// so an entry used by two columns appears once.
												// Without a WHERE, such duplicates stay.
												if (cachedColumnEntries == null) {
																var listRet = GetPlainColumns().SelectMany(c => c.expression.GetColumnEntries()).ToList();
																if (GetPredicateSource() != null) {
																				listRet = listRet.Union(GetPredicateSource().items.SelectMany(c => c.GetColumnEntries()).ToList()).ToList();
																}

																cachedColumnEntries = listRet;
												}

												return cachedColumnEntries;
								}

								/// <summary>
								/// De la SELECT STM se obtienen las columnas que forman parte de la agrupación
								/// </summary>
								/// <returns></returns>
								internal IEnumerable<SelectItem> GetGroups()
								{
												// Example: entries e1, e2, e3 where e3 matches e1's
												// group give two groups; the first holds e1 and e3.
												// Each entry is linked to the first group that
												// matches it.
												if (groupCache == null) {
																groupCache = new List<SelectItem>();

																// Entries that match an existing group by Matches are
																// merged into it rather than creating a second
																// group, so the number of groups can be smaller than
																// the number of entries.
																foreach (ExpressionNode2 entrada in GetColumnEntries()) {
																				var grupo = groupCache.Where(c => c.Matches(entrada)).FirstOrDefault();

																				//si no esta la agrupacion, la agregamos
																				if (grupo == null) {
																								grupo = new SelectItem(entrada, this);
																								groupCache.Add(grupo);
																				} else {
																								//si ya existe esta agrupacion, solo agregamos la referencia de parcial de grupo
																								grupo.AddEntry(entrada);
																				}

																				//Nuevamente agregamos grupo al nuevo elemento 
																				entrada.SetGroup(grupo);
																}
												}

												return groupCache;
								}

								internal IEnumerable<Column> GetDimensionColumns()
								{
												return GetPlainColumns().Where(c => c.EsDimension()).ToList();
								}

								public bool YaCalculada { get; set; }

								private IEnumerable<SqlNode> BuildGroupedQueries()
								{
												// YaCalculada stays false while the group subqueries
												// are being built and becomes true only after all of
												// them are done; if BuildSubquery throws, it stays false.
												YaCalculada = false;
												// ToList forces every BuildSubquery call to run
												// before the flag is set; a lazy Select would run
												// them later.
												var subconsultas = GetGroups().Select(c => c.BuildSubquery()).ToList();
												YaCalculada = true;
												return subconsultas;
								}

								private SqlNode ChooseQuery(IEnumerable<SqlNode> subconsultas)
								{
												// One subquery is built per group, so zero means no
												// groups: only dimensions are selected. The absence
												// check precedes the multi-group check, and with
												// exactly one group Single returns its subquery.
												if (subconsultas.Count() == 0) {
																return BuildDimensionQuery();
												}

												if (MostrarAusencias()) {
																return BuildAbsenceQuery(subconsultas);
												}

												if (GetGroups().Count() > 1) {
																return BuildUnifiedQuery(subconsultas);
												}

												return subconsultas.Single();
								}

								public bool HaySentenciaUnificadora()
								{
												// Both operands are always evaluated; true when
												// there is more than one group or MostrarAusencias
												// holds.
												return GetGroups().Count() > 1 | MostrarAusencias();
								}

								private SqlNode BuildUnifiedQuery(IEnumerable<SqlNode> subconsultas)
								{
												var from = new CompositeStatement();
												//la primera sentencia es la que se utiliza como base para mapear el resto de las consultas 
												//la base es la agrupación que tenga más columnas

												from.Add(new NamedMessage(GetPlainColumns().Select(c => string.Format(Messages.cqf(-594367097), c.BuildDimensionSql(), c.AliasEncorchetado()))));

												var crossApplys = new List<ExpressionAssignment>();

												//Se genera el sql de las agrupaciones restantes, c/u con su respectivas Claves de agrupamiento propias 

												var grupos = GetGroups().OrderByDescending(c => c.KeyColumns.Count()).ToList();

												foreach (SelectItem sentencia in grupos.Skip(1)) {

																// Each later group is joined to all groups before
																// it. Example: with G1 (3 keys), G2 (2) and G3 (1),
																// G2 sees [G1] and G3 sees [G1, G2]. Keys whose
																// aggregate SQL is null are dropped, and the
																// modifier depends on whether any remain.
																var gruposAnteriores = grupos.TakeWhile(c => c != sentencia).ToList();
																var clavesSql = sentencia.KeyColumns.Select(c => new
																{
																				clave = c,
																				sql = c.BuildAggregateSql(sentencia, gruposAnteriores)
																}).Where(c => c.sql != null).Select(c => c.sql).ToList();

																string modificador = clavesSql.Count != 0 ? Messages.cqf(-594369997) : Messages.cqf(-594369905);

																crossApplys.Add(new ExpressionAssignment(modificador, sentencia.GetName(), String.Join(Messages.cqf(-594366992), clavesSql)));
												}

												// The base group's name forms the FROM, carrying one
												// assignment per remaining group.
												from.Add((IClause)new TableReference3(grupos.First().GetName(), crossApplys));

												//claúsulas Where comunes a todas las subconsultas
												var whereComun = ClausulasWhereEnComun().ToList();
												if (whereComun.Count() > 0)
																from.Add(new StringListClause(whereComun));

												// All group subqueries become children of the
												// unified statement.
												return new SqlNode(subconsultas, (ISql)from);
								}

								private SqlNode BuildAbsenceQuery(IEnumerable<SqlNode> consultasAgrupadas)
								{
												// The name combines the parent select's effective
												// prefix with a fixed suffix; the dimension query is
												// named with it and the existence clause joins on
												// it.
												string pref = GetParentSelect().PrefijoWithEfectivo() + Messages.cqf(-594353837);

												var sqlIsNull = new SqlNode(consultasAgrupadas, (ISql)BuildDimensionQuery())
												{
																Nombre = pref
												};

												// Passing null to Add with a MessageSummary type
												// removes the ordering from the inner dimension
												// query.
												sqlIsNull.GetStatement().Add((MessageSummary)null);

												var sqlNombradoConjunto = new CompositeStatement();

												// Each plain column is selected through the prefixed
												// name.
												sqlNombradoConjunto.Add(new NamedMessage(GetPlainColumns().Select(c => c.BuildAliasedSql(pref))));

												sqlNombradoConjunto.Add((IClause)BuildExistenceClause(pref));

												//claúsulas Where comunes a todas las subconsultas
												var whereComun = ClausulasWhereEnComun().ToList();
												if (whereComun.Count() > 0)
																sqlNombradoConjunto.Add(new StringListClause(whereComun));

												var resultado = new SqlNode(new SqlNode[] { sqlIsNull }, (ISql)sqlNombradoConjunto);
												return resultado;
								}

								private TableReference3 BuildExistenceClause(string tbKey)
								{
												// Aliases of dimension columns; only group keys with
												// one of these aliases produce join conditions.
												var dimensiones = GetDimensionColumns().Select(c => c.GetAliasName()).ToList();

												var fuentes = new List<string>();
												fuentes.Add(tbKey);

												// A group named like tbKey is skipped. A group that
												// shares no dimension alias gets the form without
												// conditions. Example: dimensions [A, B] and group G
												// with keys A and C give one condition, for A.
												foreach (SelectItem subQry in GetGroups()) {
																if (subQry.GetName() == tbKey) {
																				continue;
																}

																string grupo = subQry.GetName();
																var cols = subQry.KeyColumns.Where(c => dimensiones.Contains(c.GetAliasName())).Select(c => StringUtils.Format(Messages.cqf(-594353859), ExtensionesDeString.EncorchetaSiToca(c.GetAliasName()), tbKey, grupo));

																if (cols.Count() == 0) {
																				fuentes.Add(StringUtils.Format(Messages.cqf(-594367072), grupo));
																} else {
																				fuentes.Add(StringUtils.Format(Messages.cqf(-594367019), grupo, String.Join(Messages.cqf(-594366992), cols)));
																}
												}

												// The base name and every group source are joined
												// with one separator into a single FROM text.
												return new TableReference3(String.Join(Messages.cqf(-594366533), fuentes));
								}

								public override ICatalogo Catalogo()
								{
												if (fromClause == null)
																return null;

												return fromClause.Catalogo();
								}

								private SqlNode BuildDimensionQuery()
								{
												// Tables come from the dimension columns, then the
												// WHERE, then the parent scope's WHERE.
												var dims = GetPlainColumns().Where(c => c.EsDimension()).ToList();
												var tablas = dims.SelectMany(c => c.Tablas()).ToList();

												if (GetPredicateSource() != null)
																tablas.AddRange(GetPredicateSource().GetDistinctTables());

												if (GetParentSource() != null)
																tablas.AddRange(GetParentSource().GetDistinctTables());

												// References are taken from the full table list
												// before DistinctTables is applied to it, so duplicates are
												// still present in this list.
												var referencias = tablas.ConvertAll<TableReference>(c => new TableReference(c));
												// The cast requires DistinctTables to return a
												// List<ITabla>.
												tablas = (List<ITabla>)SelectItem.DistinctTables(tablas);

												// One path finder per distinct table, indexed by its
												// Root for lookup while building the FROM.
												var caminos = tablas.Select(c => new JoinPathFinder(Catalogo(), c, referencias)).ToList();
												var caminosPorTabla = caminos.ToDictionary(c => c.Root);
												// Roots are tables that no finder lists as
												// reachable. Example: if A's finder lists B and
												// nothing lists A or C, the roots are A and C.
												var raices = tablas.Except(caminos.SelectMany(c => c.ReachableTables())).ToList();

												var sentencia = new CompositeStatement();
												sentencia.Add(new NamedMessage(dims.ToList().ConvertAll<string>(c => c.SQL())));

												// The first root is the FROM base, and each other
												// root is added as an assignment before its
												// relations; at least one root is required.
												var origen = new TableReference3(raices.First());
												foreach (ITabla tabla in raices) {
																if (tabla != raices.First())
																				origen.Assignments.Add(new ExpressionAssignment(tabla));

																origen.Assignments.AddRange(caminosPorTabla[tabla].Relations.Select(c => new ExpressionAssignment(c)));
												}

												sentencia.Add((IClause)origen);

												// One context is shared by the join dependencies and
												// both WHERE sources.
												var contexto = new QueryContext();
												var condiciones = dims.Select(c => new
												{
																columna = c,
																sql = c.JoinDependencies(contexto)
												}).Where(c => !string.IsNullOrEmpty(c.sql)).Select(c => c.sql).ToList();

												// Tables may carry an extra condition, added when
												// non-empty.
												condiciones.AddRange(tablas.Where(c => !string.IsNullOrEmpty(c.WhereAdicional)).Select(c => c.WhereAdicional));

												if (GetPredicateSource() != null)
																condiciones.AddRange(GetPredicateSource().GetClauses(contexto));

												if (GetParentSource() != null)
																condiciones.AddRange(GetParentSource().GetClauses(contexto));

												sentencia.Add(new StringListClause(condiciones));

												// A single root groups by the dimension expressions;
												// several roots instead set a label on the select
												// list.
												if (raices.Count == 1) {
																sentencia.Add(new KeyColumnSet(GetDimensionColumns().ToList().ConvertAll<string>(c => c.expression.SQL())));
												} else {
																sentencia.GetSelectList().SetLabel(Messages.cqf(-594365333));
												}

												// BuildAbsenceQuery later removes this ordering
												// through Add((MessageSummary)null).
												if (orderByClause != null)
																sentencia.Add(new MessageSummary(orderByClause.items.Select(c => c.GetColumnSql())));

												return new SqlNode(Messages.cqf(-594353841), (ISql)sentencia);
								}

								internal override string ToSql(QueryContext c)
								{
												// Subquery contexts take the BuildQuery path;
												// otherwise the select list is rendered, followed by
												// the wrapped query or the body clauses.
												if (c.IsSubquery())
																return BuildQuery(c).SQL();

												var sb = new StringBuilder();
												sb.Append(selectList.RenderSql(c));
												if (wrappedQuery != null) {
																sb.Append(((ScriptNode)wrappedQuery).RenderSql(c));
												} else {
																sb.Append(BuildBodyClauses(c).ToSql(c));
												}

												return sb.ToString();
								}

								internal IEnumerable<SourceEntry> GetSourceEntries()
								{
												// For database-backed sources, the query columns'
												// entries come first and the select list items
												// follow. Otherwise the select list items come
												// first, then those of the FROM clause.
												if (IsDatabaseBacked()) {
																var entradas = GetQueryColumns().Select(c => c.GetSourceEntry()).ToList();
																if (selectList != null)
																				entradas.AddRange(selectList.items);

																return entradas;
												}

												var resultado = selectList.items.ToList<SourceEntry>();
												resultado.AddRange(fromClause.GetSourceEntries());
												return resultado;
								}

								internal SqlNode BuildQuery(QueryContext c)
								{
												SqlNode consulta;
												// A database-backed source without a catalog throws
												// QueryException naming the database. Each source
												// entry becomes a named child of the FROM query.
												if (IsDatabaseBacked()) {
																if (Catalogo() == null)
																				throw new QueryException(StringUtils.Format(Messages.cqf(-594353793), fromClause.Database.Name));

																var partes = GetSourceEntries().Select(e => new SqlNode(e.ces.Nombre, e.Query.fch())).ToList();
																consulta = new SqlNode(partes, (ISql)BuildFromQuery(c));
												} else if (wrappedQuery is TableColumnsStatement) {
																consulta = new SqlNode((ISql)((TableColumnsStatement)wrappedQuery).dta());
												} else if (wrappedQuery != null) {
																consulta = new SqlNode((ISql)new RawSql(((ScriptNode)wrappedQuery).RenderSql(c)));
												} else {
																var partes = GetSourceEntries().Select(e => new SqlNode(e.ces.Nombre, e.GetBody()));
																consulta = new SqlNode(partes, (ISql)BuildBodyClauses(c));
												}

												// Wrappers apply inner to outer: aggregate,
												// post-filter, ORDER BY.
												return AddOrderBy(WrapWithFilter(WrapWithAggregate(consulta)));
								}

								internal string GetPrefixedSql(string texto)
								{
												var consulta = BuildQuery(new QueryContext());
												CompositeStatement sentencia;
												// The text is appended to the body statement, or to
												// the body of a nested node. Any other body type
												// throws NotSupportedException.
												if (consulta.Body() is CompositeStatement) {
																sentencia = (CompositeStatement)consulta.Body();
												} else if (consulta.Body() is SqlNode) {
																sentencia = (CompositeStatement)((SqlNode)consulta.Body()).Body();
												} else {
																throw new NotSupportedException();
												}

												sentencia.Add(texto);
												return consulta.SQL();
								}

								private SqlNode AddOrderBy(SqlNode consulta)
								{
												// Skipped when there is no ORDER BY or the node has
												// no statement.
												if (orderByClause != null && consulta.GetStatement() != null)
																consulta.GetStatement().Add(new MessageSummary(orderByClause.items.Select(o => o.SQL())));

												return consulta;
								}

								private TableOptions GetPostProcessor()
								{
												return queryDefinition != null ? queryDefinition.PostProcessor : null;
								}

								private Projection GetPostFilter()
								{
												return GetPostProcessor() != null ? GetPostProcessor().Condicion : null;
								}

								private SqlNode WrapWithAggregate(SqlNode consulta)
								{
												// Without group keys the input is returned
												// unchanged. Otherwise the input is named; an inner
												// node selects all columns plus an expression over
												// the keys under an alias, and the outer node
												// selects the columns filtered by a condition on
												// that alias.
												if (GetGroupKeys().Count() == 0)
																return consulta;

												consulta.Nombre = Messages.cqf(-594352505);
												var interior = new SqlNode(Messages.cqf(-594352469));
												var resultado = new SqlNode(new SqlNode[] { consulta, interior });
												string alias = Messages.cqf(-594352430);

												var columnas = queryDefinition.Columns().Select(col => col.AliasEncorchetado()).ToList();
												var seleccion = columnas.ToList();
												string claves = String.Join(Messages.cqf(-594366992), GetGroupKeys().Select(k => k.SQL()));
												seleccion.Add(string.Format(Messages.cqf(-594352446), claves, alias));

												var stmInterior = new CompositeStatement();
												stmInterior.Add(new NamedMessage(seleccion));
												stmInterior.Add((IClause)new TableReference3(consulta.Nombre));
												interior.Body((ISql)stmInterior);

												var stmExterior = new CompositeStatement();
												stmExterior.Add(new NamedMessage(columnas));
												stmExterior.Add((IClause)new TableReference3(interior.Nombre));
												stmExterior.Add(new StringListClause(new string[] { string.Format(Messages.cqf(-594352411), alias) }));
												resultado.Body((ISql)stmExterior);

												return resultado;
								}

								private SqlNode WrapWithFilter(SqlNode consulta)
								{
												// Without a post processor nothing changes. Without
												// a condition only the select list label is set, and
												// only with both does the same inner/outer shape as
												// WrapWithAggregate apply.
												if (GetPostProcessor() == null)
																return consulta;

												if (GetPostFilter() == null) {
																consulta.GetStatement().GetSelectList().SetLabel(GetPostProcessor().SQL());
																return consulta;
												}

												consulta.Nombre = Messages.cqf(-594352619);
												var interior = new SqlNode(Messages.cqf(-594352633));
												var resultado = new SqlNode(new SqlNode[] { consulta, interior });
												string alias = Messages.cqf(-594352599);

												var columnas = queryDefinition.Columns().Select(col => col.AliasEncorchetado()).ToList();
												var seleccion = columnas.ToList();
												seleccion.Add(string.Format(Messages.cqf(-594352551), GetPostFilter().SQL(), alias));

												var stmInterior = new CompositeStatement();
												stmInterior.Add(new NamedMessage(seleccion));
												stmInterior.Add((IClause)new TableReference3(consulta.Nombre));
												interior.Body((ISql)stmInterior);

												var stmExterior = new CompositeStatement();
												stmExterior.Add(new NamedMessage(columnas));
												stmExterior.Add((IClause)new TableReference3(interior.Nombre));
												// The outer condition compares the alias with
												// PostProcessor.dmn.
												stmExterior.Add(new StringListClause(new string[] { string.Format(Messages.cqf(-594352572), alias, queryDefinition.PostProcessor.dmn) }));
												resultado.Body((ISql)stmExterior);

												return resultado;
								}

								internal CompositeStatement BuildBodyClauses(QueryContext c)
								{
												var sentencia = new CompositeStatement();
												// Clause order is fixed: columns, FROM, WHERE, GROUP
												// BY, HAVING, then ORDER BY, which is left out in
												// subquery contexts.
												sentencia.Add(GetQueryDefinition().Columns(c));
												sentencia.Add(fromClause.BuildFromClause(c));
												if (GetPredicateSource() != null) {
																sentencia.Add(GetPredicateSource().BuildPredicate(c));
												}
												if (groupByClause != null) {
																sentencia.Add(groupByClause.GetKeyColumns(c));
												}
												if (havingClause != null) {
																sentencia.Add(havingClause.GetClauses(c));
												}
												if (orderByClause != null & !c.IsSubquery()) {
																sentencia.Add(orderByClause.BuildOrderBy(c));
												}
												return sentencia;
								}

								/// <summary>
								/// True only for instances made by the parameterless constructor;
								/// ApplyFinalClauses checks it.
								/// </summary>
								private bool isRoot;
								private IEnumerable<ExpressionNode2> cachedColumnEntries;
								private List<SelectItem> groupCache;

								internal SelectStm(ColumnSelection select, IScriptLines query)
								{
												// Every constructor starts with an empty prefix.
												prefix = string.Empty;
												wrappedQuery = query;
												selectList = select;
								}

								internal SelectStm(ColumnSelection select, NamedTable definition, SelectJoins from, SubqueryScope where, KeyColumnList groupBy, GroupNode having, ItemWrapper2 orderBy)
								{
												prefix = string.Empty;
												selectList = select;
												queryDefinition = definition;
												fromClause = from;
												predicateSource = where;
												groupByClause = groupBy;
												havingClause = having;
												orderByClause = orderBy;
								}

								internal SelectStm()
								{
												prefix = string.Empty;
												isRoot = true;
								}

								private ParentScope scope;
								private string prefix;

								public override string SQL()
								{
												return base.SQL();
								}

								internal SqlNode BuildSelectQuery(QueryContext c, string customMask)
								{
												// The prefix becomes the mask plus a separator,
												// except for the two fixed mask values, which clear
												// it. It is set before building, so code reading
												// GetPrefix during the build sees it.
												if (customMask != Messages.cqf(-594353841) && customMask != Messages.cqf(-594352521)) {
																SetPrefix(customMask + Messages.cqf(-594365994));
												} else {
																SetPrefix(string.Empty);
												}

												return ApplyFinalClauses(WrapWithAlias(ChooseQuery(BuildGroupedQueries()), customMask));
								}

								private SqlNode ApplyFinalClauses(SqlNode consulta)
								{
												// Only a root select with a post processor gets the
												// label; ordering then uses column names.
												if (isRoot && GetPostProcessor() != null) {
																consulta.GetStatement().GetSelectList().SetLabel(GetPostProcessor().SQL());
																// The final ordering is added only when an ORDER BY
																// clause is present.
																if (orderByClause != null)
																				consulta.GetStatement().Add(new MessageSummary(orderByClause.items.Select(c => c.GetColumnName())));
												}

												return consulta;
								}

								internal SqlNode BuildFromQuery(QueryContext c)
								{
												// Database-backed sources go through the group
												// pipeline with a fixed mask, which leaves the
												// prefix empty; others use their rendered SQL as raw
												// text.
												if (IsDatabaseBacked()) {
																return BuildSelectQuery(c, Messages.cqf(-594353841));
												}
												RawSql sql = new RawSql(SQL());
												return new SqlNode((ISql)sql);
								}

								internal SelectStm GetRootSelect()
								{
												// With a parent, this returns the nearest enclosing
												// SelectStm, not the topmost one, or null when none
												// exists.
												if (GetParent() == null) {
																return this;
												}

												ScriptNode nodo = GetParent();
												while (nodo != null && !(nodo is SelectStm)) {
																nodo = nodo.GetParent();
												}
												return (SelectStm)nodo;
								}

								internal bool IsDatabaseBacked()
								{
					// False when there is no FROM clause.
					return fromClause == null || !fromClause.IsDatabaseBacked() ? false : true;
								}

				#region ICronosqlQuery

								public System.Collections.Generic.IEnumerable<Sydadex.Sql.ISydadexColumn> Columns {
												get { return GetQueryDefinition().Columns(); }
												// Read-only; setting throws.
												set { throw new NotSupportedException(); }
								}

								public string SydadexSql() {
												QueryContext c = new QueryContext();
												// Renders with default SqlOptions.
												c.Mode(default(SqlOptions));
												return RenderSql(c);
								}

								public ICatalogo Database {
												get { return Catalogo(); }
												set { throw new NotSupportedException(); }
								}

								public Dictionary<string, object> Tags
								{
												get {
																// Tag values of the nearest AliasedSelect, or a new
																// empty dictionary.
																var padre = (AliasedSelect)FindAncestor(typeof(AliasedSelect));

																return padre!=null && padre.TagList !=null ? padre.TagList.Values() : new Dictionary<string, object>();
												}
								}

								public IMultiPredicate Predicates {
												get { return this.predicateSource == null ? null : this.predicateSource.Filters; }
												set { throw new NotSupportedException(); }
								}

								private IObjeto businessObject;
								public IObjeto BusinessObject {
												get { return businessObject; }
												set { businessObject = value; }
								}
				#endregion

				#region "Propiedades para herencia de un Predicado (ISydadexQuery)"
								/// <summary>
								/// Virtual, and the explicit IExpression.SydadexSql routes through
								/// it, so an override changes both.
								/// </summary>
								public virtual string SydadexSql1()
								{
												return SydadexSql();
								}

								public IMultiPredicate Predicate { get; set; }

								string IExpression.SydadexSql()
								{
												return SydadexSql1();
								}

								public object Value { get; set; }
				#endregion

				#region IObjetoDeContexto

								public string Name {
												get {
																// Reads one tag value from the nearest SqlStm; null
																// when it has no tags.
																SqlStm sq = (SqlStm) FindAncestor(typeof(SqlStm));
																if (sq.GetTags() != null)
																				return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sq.GetTags().Values(Messages.cqf(-594352544)));

																return null;
												}
												set { throw new NotSupportedException(); }
								}

								public IEnumerable<string> CamposPK()
								{
												// Aliases of the columns carrying the PK mark.
												return GetQueryDefinition().Columns().Where(c => c.TieneMarcaPK()).Select(c => c.Alias).ToList();
								}

				#endregion
				}
}
