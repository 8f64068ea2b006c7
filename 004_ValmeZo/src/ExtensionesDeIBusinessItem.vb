' Extension methods over business items that derive localized names, data types, list-of-values
' and coordinate queries, display formats, tooltips, documentation actions and hierarchy walks.
' Query text is built by DefaultQueryLov, OrderedQueryLov and QueryForCoordinates and run through
' the item's catalog cast to ICommonCatalog. Results are memoized in module-level dictionaries
' keyed by that query text, so every item producing the same text shares one cached result. The
' single-argument overloads read the cache, the Boolean overloads force a refresh, and
' VaciarListaDeValores drops a list-of-values entry.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text
Imports Sydadex.Sql

''' <summary>
''' Métodos de extensión para la clase IBusinessItem. 
'''   Definí aquí todas las extensiones de objetos del estilo:
'''   Expression, String, IEnumerable, Column, Table y BusinessItem
''' Cada uno de los métodos públicos de extensión, debe ir acompañado sin excepción
'''   de un método de test colocado en el módulo de test de este mismo nombre.
''' </summary>
<Extension>
Public Module ExtensionesDeIBusinessItem

  ''' <summary>
  ''' Every value of the Languages enum, read once when the module is initialized.
  ''' </summary>
  Private ReadOnly AllLanguages As IEnumerable(Of Languages) = [Enum].GetValues(GetType(Languages)).ToList(Of Languages)
  ''' <summary>
  ''' Cache from DefaultQueryLov text to the type of the first schema column, filled by GetDataType.
  ''' </summary>
  Friend DiccionarioDeTipos As New Dictionary(Of String, Type)
  ''' <summary>
  ''' Cache from QueryLov text to the first-column values of that query, shared by all items
  ''' generating the same text.
  ''' </summary>
  Friend ReadOnly DicListOfValues As New Dictionary(Of String, List(Of Object))
  ''' <summary>
  ''' Cache from QueryForCoordinates text to the filtered coordinate list.
  ''' </summary>
  Friend ReadOnly DiccionarioDeCoordenadas As New Dictionary(Of String, IEnumerable(Of Coordinate))

  <Extension>
  Public Function DefaultLanguage(objeto As ICommonBusinessItem) As Languages
    ' When there is no catalog or its DefaultLanguage is Nothing, the null-conditional chain
    ' yields Nothing and IfIsNull substitutes SystemLanguage.
    Return (DirectCast(objeto.Catalog, ICommonCatalog)?.DefaultLanguage).IfIsNull(New Languages?(Languages.SystemLanguage)).Value
  End Function

  <Extension>
  Public Function CurrentLocalizedName(objeto As ICommonBusinessItem) As String
    Dim catalogo As ICommonCatalog = objeto?.Catalog?.Cast(Of ICommonCatalog)()
    ' Without a catalog there is no selected language, so the plain Name is returned.
    If catalogo Is Nothing Then Return objeto.Name
    Return objeto.NameLocalized(catalogo.GetSelectedLanguage)
  End Function

  <Extension>
  Public Function NameLocalized(objeto As ICommonBusinessItem, lang As Languages) As String
    Dim traduccion As String = objeto.Translations?.GetTranslationIn(lang)?.Translate
    ' A missing translation list, a missing entry for the language or empty text all fall back to
    ' Name, so a blank translation is never returned.
    If Sydadex.Sql.ExtensionesDeEnumerable.IsNullOrEmpty(traduccion) Then Return objeto.Name
    Return traduccion
  End Function

  <Extension>
  Public Function LocalizedLanguages(objeto As ICommonBusinessItem) As IEnumerable(Of Languages)
    ' Translations may be Nothing, in which case the result is an empty list; ToList materializes
    ' it so later calls do not re-enumerate Translations.
    Return objeto.Translations.EmptyIfNull.Select(Function(t) t.Language).ToList
  End Function

  <Extension>
  Public Function Translation(item As ICommonBusinessItem, lang As Languages) As ITranslation
    Return item.Translations?.GetTranslationIn(lang)
  End Function

  <Extension>
  Public Function ExistLocalizedNameIn(objeto As ICommonBusinessItem, lang As Languages) As Boolean
    Return objeto.LocalizedLanguages.Contains(lang)
  End Function

  <Extension>
  Public Function GetDataType(objeto As ICommonBusinessItem) As Type
    ' An explicit DataType wins; otherwise the type is inferred from the first column, aliased
    ' [item], of the default list-of-values query schema.
    If objeto.DataType IsNot Nothing Then Return objeto.DataType
    Try
      Dim consulta As String = objeto.DefaultQueryLov
      ' The key is DefaultQueryLov rather than QueryLov, so an order-by setting does not change
      ' which cached type is used.
      If DiccionarioDeTipos.ContainsKey(consulta) Then Return DiccionarioDeTipos(consulta)
      Dim esquema As DataTable = objeto.Catalog.Cast(Of ICommonCatalog).GetSchema(consulta)
      DiccionarioDeTipos.Add(consulta, esquema.Columns(0).DataType)
      Return esquema.Columns(0).DataType
    Catch ex As Exception
      ' Any failure, such as a missing catalog or a schema error, yields Object and caches
      ' nothing, so the next call tries the schema again.
      Return GetType(Object)
    End Try
  End Function

  <Extension>
  Public Function IsDataTypeMissing(bi As ICommonBusinessItem) As Boolean
    ' Folders and filters carry no data type, so they never count as missing one.
    Return Not bi.EsCarpeta AndAlso Not bi.EsFiltro AndAlso bi.DataType Is Nothing
  End Function

  <Extension>
  Public Function HasListOfValues(bi As ICommonBusinessItem) As Boolean
    ' Only dimensions qualify, and a LovEnabled of Nothing counts as enabled.
    If bi.EsDimension Then Return If(bi.LovEnabled, True)
    Return False
  End Function

  <Extension>
  Public Function OrderByListaValores(objeto As ICommonBusinessItem) As IExpression
    Return objeto.LovOrderBy
  End Function

  <Extension>
  Public Function TryListaDeValores(objeto As ICommonBusinessItem) As List(Of Object)
    ' Failures from the query are swallowed and reported as an empty list; successful results
    ' still come from, and go into, the shared cache.
    If objeto Is Nothing Then Return New List(Of Object)
    Try
      Return objeto.ListOfValues(False)
    Catch ex As Exception
      Return New List(Of Object)
    End Try
  End Function

  <Extension>
  Public Function ListOfValues(objeto As ICommonBusinessItem) As List(Of Object)
    Return objeto.ListOfValues(False)
  End Function

  <Extension>
  Public Function ListOfValues(objeto As ICommonBusinessItem, sobrescribir As Boolean) As List(Of Object)
    Dim consulta As String = objeto.QueryLov
    ' The key comes from QueryLov, which switches to the ordered query when LovOrderBy is set, so
    ' ordered and unordered lists are cached separately.
    If sobrescribir OrElse Not DicListOfValues.ContainsKey(consulta) Then
      ' Only column 0 of each row is kept, DBNull values included; callers receive the cached list
      ' instance itself.
      Dim valores As List(Of Object) = objeto.Catalog.Cast(Of ICommonCatalog).ExecuteSelect(consulta).Rows.Cast(Of Object).
        Select(Function(r) DirectCast(r, DataRow)).
        Select(Function(r) r(0)).ToList
      DicListOfValues(consulta) = valores
    End If
    Return DicListOfValues(consulta)
  End Function

  <Extension>
  Public Sub VaciarListaDeValores(objeto As ICommonBusinessItem)
    Dim consulta As String = objeto.QueryLov
    ' Only this item's list-of-values entry is removed; the type and coordinate caches are left as
    ' they are.
    If DicListOfValues.ContainsKey(consulta) Then DicListOfValues.Remove(consulta)
  End Sub

  <Extension>
  Public Function HasListOfValue(objeto As ICommonBusinessItem) As Boolean
    If objeto.EsCarpeta Or objeto.EsFiltro Then Return False
    ' Unlike HasListOfValues, any item that is not a folder or filter qualifies, and LovEnabled of
    ' Nothing counts as enabled.
    Return ExtensionesDeObject.IsNull(objeto.LovEnabled) OrElse objeto.LovEnabled.Value
  End Function

  <Extension>
  Public Function QueryLov(objeto As ICommonBusinessItem) As String
    ' An order-by expression selects the query with a second [order] column; otherwise the simpler
    ' default query is used.
    If objeto.OrderByListaValores Is Nothing Then Return objeto.DefaultQueryLov
    Return objeto.OrderedQueryLov
  End Function

  <Extension>
  Public Function DefaultQueryLov(objeto As ICommonBusinessItem) As String
    ' With no predicate and an empty order mode, the text ends in "ORDER BY 1 " and TrimEnd
    ' removes the trailing space; the empty predicate still leaves two spaces between the catalog
    ' name and ORDER BY.
    Return String.Format("SELECT {0} AS [item] FROM DATABASE {1} {2} ORDER BY 1 {3}",
                         objeto.Definition.SydadexSql,
                         objeto.Catalog.Name.EncorchetaSiToca,
                         objeto.LovPredicateSydadexSql,
                         objeto.LovOrderMode.SydadexSql).TrimEnd
  End Function

  <Extension>
  Public Function OrderedQueryLov(objeto As ICommonBusinessItem) As String
    ' The minimum of the order expression becomes column 2, and ORDER BY 2 sorts the items by that
    ' minimum in the configured direction.
    Return String.Format("SELECT {0} AS [item] , min({1}) AS [order] from DATABASE {2} {3} ORDER BY 2 {4}",
                         objeto.Definition.SydadexSql,
                         objeto.OrderByListaValores?.SydadexSql,
                         objeto.Catalog.Name.EncorchetaSiToca,
                         objeto.LovPredicateSydadexSql,
                         objeto.LovOrderMode.SydadexSql).TrimEnd
  End Function

  <Extension>
  Private Function LovPredicateSydadexSql(bi As ICommonBusinessItem) As String
    ' An empty string leaves the predicate slot of the query templates blank.
    If bi.LovPredicate Is Nothing Then Return String.Empty
    Return "WHERE " & bi.LovPredicate.SydadexSql
  End Function

  <Extension>
  Public Function ListadoDeCoordenadas(objeto As ICommonBusinessItem) As IEnumerable(Of Coordinate)
    Return objeto.ListadoDeCoordenadas(False)
  End Function

  <Extension>
  Public Function ListadoDeCoordenadas(objeto As ICommonBusinessItem, sobrescribir As Boolean) As IEnumerable(Of Coordinate)
    ' Nothing, not an empty sequence, is returned when no map is configured, so callers must check
    ' for it.
    If Not objeto.AreGeographyFieldsConfigured Then Return Nothing
    Dim consulta As String = objeto.QueryForCoordinates
    If sobrescribir Or Not DiccionarioDeCoordenadas.ContainsKey(consulta) Then
      Dim coordenadas As List(Of Coordinate) = objeto.Catalog.Cast(Of ICommonCatalog).ExecuteSelect(consulta).Rows.Cast(Of Object).
        Select(Function(r) DirectCast(r, DataRow)).
        Where(Function(r) r("Name") IsNot DBNull.Value AndAlso
                          (Not objeto.IsBubleMapConfigured OrElse r("Latitude") IsNot DBNull.Value AndAlso r("Longitude") IsNot DBNull.Value) AndAlso
                          (Not objeto.IsShapeMapConfigured OrElse r("MapId") IsNot DBNull.Value)).
        Select(Function(r) New Coordinate(r)).ToList
      DiccionarioDeCoordenadas(consulta) = coordenadas
      ' A freshly built list is returned directly; later calls get the same instance back from the
      ' cache.
      Return coordenadas
    End If
    Return DiccionarioDeCoordenadas(consulta)
  End Function

  <Extension>
  Public Function QueryForCoordinates(bi As ICommonBusinessItem) As String
    Dim sb As New StringBuilder
    ' Unset fields are emitted as literal NULL so the Name, MapId, Latitude and Longitude columns
    ' read by ListadoDeCoordenadas always exist; with only latitude and longitude configured, the
    ' MapId line reads "NULL As MapId,".
    Dim sql As Func(Of IExpression, String) = Function(exp) If(exp Is Nothing, "NULL", exp.SydadexSql)
    sb.AppendLine(String.Format("SELECT {0} AS {1},", bi.Definition.SydadexSql, "Name"))
    sb.AppendLine(String.Format("{0} As {1},", sql(bi.GeographyIdFieldLinkToMapAttribute), "MapId"))
    sb.AppendLine(String.Format("{0} As {1},", sql(bi.GeographyLatitudeField), "Latitude"))
    sb.AppendLine(String.Format("{0} As {1}", sql(bi.GeographyLongitudeField), "Longitude"))
    sb.AppendLine(String.Format("FROM DATABASE {0}", bi.Catalog.Name.EncorchetaSiToca))
    Return sb.ToString
  End Function

  <Extension>
  Public Function AreGeographyFieldsConfigured(bi As ICommonBusinessItem) As Boolean
    ' Only a geography dimension counts, and it needs a configured bubble map or shape map.
    Return bi.IsGeographyDimension AndAlso (bi.IsBubleMapConfigured OrElse bi.IsShapeMapConfigured)
  End Function

  <Extension>
  Public Function IsBubleMapConfigured(bi As ICommonBusinessItem) As Boolean
    ' Both fields are required; one alone does not configure a bubble map.
    Return bi.GeographyLatitudeField IsNot Nothing AndAlso bi.GeographyLongitudeField IsNot Nothing
  End Function

  <Extension>
  Public Function IsShapeMapConfigured(bi As ICommonBusinessItem) As Boolean
    ' A shape map needs both a map attribute name and the field that links rows to it.
    Return bi.MapAttribute.NotIsNullOrEmpty AndAlso bi.GeographyIdFieldLinkToMapAttribute IsNot Nothing
  End Function

  <Extension>
  Public Function DisplayFormat(obj As ICommonBusinessItem, engine As EngineContext) As String
    If obj Is Nothing Then Return Nothing
    ' Checks run in priority order, so a name such as "Margen %" with no Format yields "P1" even
    ' when DataType is set, and a name containing "€" yields "C2" before the percent check.
    If Not obj.Format.IsNullOrEmpty Then Return obj.Format.DisplayFormat()
    If obj.Name.Contains("€") Then Return "C2"
    If obj.Name.Contains("%") Then Return "P1"
    If obj.DataType IsNot Nothing Then Return obj.DataType.DefaultStringFormat
    If obj.Definition.IsVariableName(engine) Then Return obj.Definition.VariableExpression(engine).DefaultStringFormat(engine)
    If obj.EsIndicador Then Return "N0"
    Return obj.Definition.DefaultStringFormat(engine)
  End Function

  <Extension>
  Public Function FindItemByIdentifier(objs As IEnumerable(Of IBusinessItem), identificador As String) As ICommonBusinessItem
    ' Returns the first item whose Guid equals the identifier exactly or whose Name matches it
    ' through EsIgualA.
    Return DirectCast(objs.FirstOrDefault(Function(o) o.Guid = identificador OrElse o.Name.EsIgualA(identificador)), ICommonBusinessItem)
  End Function

  <Extension>
  Public Function ToolTipAdvanced(bi As ICommonBusinessItem) As String
    ' Description and SQL are joined by a blank line before trimming, so text that is whitespace
    ' only becomes Nothing.
    Dim texto As String = String.Join(vbCrLf & vbCrLf, {bi.Description, bi.Definition?.SydadexSql}).TrimAllWhitespace
    If texto.Length <= 0 Then Return Nothing
    Return texto
  End Function

  <Extension>
  Public Function GetToolTip(bi As ICommonBusinessItem) As String
    ' The Control key state is read at the moment of the call, so holding Control switches to the
    ' advanced text.
    If Device.IsControlKeyDown Then Return bi.ToolTipAdvanced
    Return bi.Description
  End Function

  <Extension>
  Public Function FormatValue(obj As ICommonBusinessItem, value As Object) As String
    ' DBNull and the SelectAll sentinel bypass formatting and map to "NULL" and the localized
    ' literal for all.
    If value Is DBNull.Value Then Return "NULL"
    If value Is SelectAll.Value Then Return Language.Literals.All
    If obj IsNot Nothing Then
      Dim formato As String = obj.DisplayFormat(Nothing)
      ' The inner Format builds a composite format such as "{0:C2}", which then formats the value;
      ' DisplayFormat receives no engine here.
      Return String.Format(String.Format("{{0:{0}}}", formato), value)
    End If
    Return value?.ToString
  End Function

  <Extension>
  Public Function SQLConGuids(obj As ICommonBusinessItem) As String
    Return obj.Definition.SydadexSqlWithGuids
  End Function

  <Extension>
  Public Function IncluyeAlgunObjetoDe(obj As ICommonBusinessItem, buscados As IEnumerable(Of ICommonBusinessItem)) As Object
    ' Depth-first: the result is True when any descendant, or the item itself, is among the
    ' searched items; the Boolean is returned as Object, hence CBool.
    For Each hijo As ICommonBusinessItem In obj.Items.EmptyIfNull
      If CBool(IncluyeAlgunObjetoDe(hijo, buscados)) Then Return True
    Next
    Return buscados.Contains(obj)
  End Function

  <Extension>
  Public Function IsType(Of T)(obj As Object) As Boolean
    ' Nothing is never reported as any type.
    If obj Is Nothing Then Return False
    Return obj.GetType.IsType(Of T)
  End Function

  <Extension>
  Public Function HasValidUrlDocumentation(item As ICommonBusinessItem) As Boolean
    Return item.UrlDocumentation.IsUrl
  End Function

  <Extension>
  Public Sub OpenItemDocumentation(item As ICommonBusinessItem)
    If item.HasValidUrlDocumentation Then
      item.UrlDocumentation.ProcessStart
      Return
    End If
    ' Text that is present but is not a valid URL is reported to the user instead of falling
    ' through to the generated file.
    If Sydadex.Sql.ExtensionesDeEnumerable.IsNotNullOrEmpty(item.UrlDocumentation) Then
      UserInteraction.Box(String.Format(Language.Literals.UrlIncorrectFormatParameterBetweenQuotes, item.UrlDocumentation))
      Return
    End If
    Dim archivo As FileInfo = item.GenerateBusinessItemDocumentationFile
    If archivo IsNot Nothing Then
      archivo.Start
      Return
    End If
    UserInteraction.Box(String.Format(Language.Literals.TheBusinessItemParameterBetweenQuotesIsNotDocumented, item.Name))
  End Sub

  <Extension>
  Public Function GenerateBusinessItemDocumentationFile(item As ICommonBusinessItem) As FileInfo
    Dim texto As String = Nothing
    ' HasDocumentationFileNow returns the catalog's answer as a String, which CBool converts back;
    ' an existing documentation file takes precedence over IsDocumented.
    If CBool(item.HasDocumentationFileNow) Then
      texto = item.DocumentationLocation.ReadAllText
    ElseIf item.IsDocumented() Then
      texto = item.ReadDocumentationOrDefault
    End If
    ' A file is written only when documentation text was found, and the other documentation files
    ' are generated before this item's HTML is written.
    If Sydadex.Sql.ExtensionesDeEnumerable.IsNotNullOrEmpty(texto) Then
      Dim archivo As FileInfo = item.DocumentationFile
      item.GenerateAllDocumentationFiles
      Dim html As XDocument = item.GenerateExtendedDocumentationHtml(texto)
      archivo.WriteText(html.ToString)
      Return archivo
    End If
    Return Nothing
  End Function

  <Extension>
  Public Sub OpenCatalogDocumentation(item As ICommonBusinessItem)
    item.CommonCatalog.OpenCatalogDocumentation
  End Sub

  <Extension>
  Public Function CommonCatalog(item As ICommonBusinessItem) As ICommonCatalog
    Return DirectCast(item.Catalog, ICommonCatalog)
  End Function

  <Extension>
  Public Function TranslationHash(bi As ICommonBusinessItem) As String
    Return bi.Name.TranslationHash
  End Function

#Region "Formatos específicos"
  <Extension> Public Function IsHyperlink(bi As ICommonBusinessItem) As Boolean
    Return bi.Format.IsHyperlink
  End Function
  <Extension> Public Function IsImage(bi As ICommonBusinessItem) As Boolean
    Return bi.Format.IsImage
  End Function
#End Region

#Region "Listas de valores"

  <Extension>
  Public Function IsNumeric(bi As ICommonBusinessItem) As Boolean
    Return bi.GetDataType.IsNumericType
  End Function

  <Extension>
  Public Function ActualAggregationFunction(bi As ICommonBusinessItem) As AggregationTypes
    ' An explicit aggregation wins; numeric indicators default to Sum, and checking numeric may
    ' run the schema query inside GetDataType.
    If bi.AggregationFunction <> AggregationTypes.None Then Return bi.AggregationFunction
    If bi.EsIndicador AndAlso bi.IsNumeric Then Return AggregationTypes.Sum
    Return AggregationTypes.None
  End Function

#Region "Documentación"

  <Extension>
  Public Function DocumentationLocation(bi As ICommonBusinessItem) As IFileLocation
    Return bi.CommonCatalog.DocumentationFileOf(bi)
  End Function

  <Extension>
  Public Function HasDocumentationFileNow(bi As ICommonBusinessItem) As String
    Return CStr(bi.CommonCatalog.HasDocumentationFileNow(bi))
  End Function

  <Extension>
  Public Function HasDocumentationFile(bi As ICommonBusinessItem) As Boolean
    Return bi.CommonCatalog.HasDocumentationFile(bi)
  End Function

  <Extension>
  Public Function ExistsDocumentation(bi As ICommonBusinessItem) As Boolean
    ' A valid documentation URL is enough even when no file exists.
    If bi.HasValidUrlDocumentation Then Return True
    Return bi.HasDocumentationFile
  End Function
#End Region

#End Region

  <Extension>
  Public Iterator Function AllBusinessItems(businessItem As IBusinessItem) As IEnumerable(Of ICommonBusinessItem)
    ' Lazy pre-order traversal: the item itself comes first, then each child's whole subtree in
    ' order.
    Yield DirectCast(businessItem, ICommonBusinessItem)
    If businessItem.Items IsNot Nothing Then
      For Each item As IBusinessItem In businessItem.Items
        For Each descendiente As ICommonBusinessItem In item.AllBusinessItems
          Yield descendiente
        Next
      Next
    End If
  End Function

  <Extension>
  Public Iterator Function AuthorizedBusinessItems(items As IEnumerable(Of IBusinessItem), user As AuthenticatedUser) As IEnumerable(Of IBusinessItem)
    For Each item As ICommonBusinessItem In items
      ' Items with no authorizations are passed through without asking the user; every yielded
      ' item is wrapped with the user.
      If item.Authorizations IsNot Nothing AndAlso Not user.IsAuthorized(item) Then Continue For
      Yield New AuthorizedBusinessItem(item, user)
    Next
  End Function

  <Extension>
  Public Iterator Function AllParents(bi As ICommonBusinessItem) As IEnumerable(Of ICommonBusinessItem)
    ' Each step scans all catalog items for one whose Items contain the current item, yielding
    ' parent, grandparent and so on; the item itself is not yielded and the loop ends when no
    ' parent is found.
    Dim todos As IEnumerable(Of IBusinessItem) = bi.Catalog.AllItems
    Do While bi IsNot Nothing
      Dim padre As IBusinessItem = todos.FirstOrDefault(Function(item) item.Items.EmptyIfNull.Contains(bi))
      If padre IsNot Nothing Then Yield DirectCast(padre, ICommonBusinessItem)
      bi = DirectCast(padre, ICommonBusinessItem)
    Loop
  End Function

End Module
