' Extension methods on ICommonCatalog cover three areas: the language selected per catalog, the
' parsing, checking and running of SydadexSQL, and a cache of Markdown documentation files. The
' selected language is kept in a module-level dictionary keyed by the catalog Guid, and a change
' event is raised only when the value really changes. A query runs either through the catalog's
' server endpoint URLs or through its active data source, which ConnectionMode and
' CustomConnection decide. All documentation methods go through DocumentationFiles, which scans
' the documentation folder on first use for each catalog and caches the list. Later writes and
' deletes update that list, and ClearDocumentationFiles drops it so the next access scans the
' folder again.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeCatalogos

    ''' <summary>
    ''' El lenguaje que se selecciona al cargar un catálogo o nuevamente.
    ''' </summary>
    Private ReadOnly CatalogsSelectedLanguage As New Dictionary(Of String, Languages)

    ''' <summary>
    ''' Documentation file list for each catalog object. DocumentationFiles fills it lazily, the
    ''' write and delete methods below change it in place, and ClearDocumentationFiles removes the
    ''' entry.
    ''' </summary>
    Private ReadOnly CatalogDocumentationFiles As New Dictionary(Of ICommonCatalog, List(Of IFileLocation))

    <Extension>
    Public Function GetSelectedLanguage(ByVal cat As ICommonCatalog) As Languages
        ' A catalog whose Guid is Nothing can never have a stored selection, so it always reports
        ' DefaultLanguage.
        If cat.Guid IsNot Nothing AndAlso CatalogsSelectedLanguage.ContainsKey(cat.Guid) Then
            Return CatalogsSelectedLanguage(cat.Guid)
        End If
        Return cat.DefaultLanguage
    End Function

    Public Event CatalogSelectedLanguageChanged(ByVal cat As ICommonCatalog, ByVal newSelectedLanguage As Languages)
    <Extension>
    Public Sub SetSelectedLanguage(ByVal cat As ICommonCatalog, ByVal lang As Languages)
        ' The check is against the effective language. Choosing the default for a catalog with no
        ' stored entry therefore stores nothing and raises no event. A catalog with no Guid still
        ' raises the event, but GetSelectedLanguage keeps returning the default.
        If lang <> cat.GetSelectedLanguage() Then
            If cat.Guid IsNot Nothing Then SetSelectedCatalogLanguage(cat.Guid, lang)
            RaiseEvent CatalogSelectedLanguageChanged(cat, lang)
        End If
    End Sub

    ''' <summary>
    ''' Writes the dictionary directly, with no comparison and no CatalogSelectedLanguageChanged
    ''' event.
    ''' </summary>
    Friend Sub SetSelectedCatalogLanguage(ByVal catGuid As String, ByVal lang As Languages)
        CatalogsSelectedLanguage(catGuid) = lang
    End Sub

    <Extension>
    Public Function TodosLosIdiomasDelCatalogo(ByVal cat As ICommonCatalog) As IEnumerable(Of Languages)
        ' The default language comes first, then the secondary ones. Except removes SystemLanguage
        ' and also drops duplicates. Example: default Spanish with secondaries {English, Spanish,
        ' SystemLanguage} gives {Spanish, English}.
        Return {cat.DefaultLanguage} _
                        .Concat(cat.SecondaryLanguages.EmptyIfNull) _
                        .Except({Languages.SystemLanguage})
    End Function

#Region " Comportamiento "

    Public Const GuidUserBusinessItemsFolder As String = "UserBusinessItemsFolder"

    <Extension>
    Public Function ObjetosQueUsanElParametro(ByVal cat As ICommonCatalog, ByVal param As Parameter) As IEnumerable(Of ICommonBusinessItem)
        Return ObjetosQueUsanElParametro(cat, param.Key)
    End Function
    <Extension>
    Public Function ObjetosQueUsanElParametro(ByVal cat As ICommonCatalog, ByVal param As String) As IEnumerable(Of ICommonBusinessItem)
        ' Matching ignores case because both sides are upper-cased with the invariant culture, so
        ' the parameter "Fecha" matches a variable "fecha".
        Dim paramUpper As String = param.ToUpperInvariant
        ' Items without a Definition are filtered out before SqlVariables is called on them.
        ' ToList runs the whole query at call time instead of on each enumeration.
        Return cat.AllItems() _
            .Select(Of ICommonBusinessItem)(Function(obj) obj) _
            .Where(Function(obj) obj.Definition IsNot Nothing) _
            .Select(Function(obj) New With {
                .obj = obj,
                .vars = obj.SqlVariables().Select(Function(v) v.ToUpperInvariant)}) _
            .Where(Function(a) a.vars IsNot Nothing AndAlso a.vars.Contains(paramUpper)) _
            .Select(Function(a) a.obj) _
            .ToList()
    End Function

    <Extension>
    Public Iterator Function SqlVariablesIn(ByVal cat As ICommonCatalog, ByVal queries As IEnumerable(Of ISydadexSqlStringQuery)) As IEnumerable(Of String)
        Dim variables As New StringList
        For Each query As ISydadexSqlStringQuery In queries
            Dim sql As String = query.SydadexSql()
            For Each variable As String In cat.SqlVariablesEn(sql)
                If Not variables.Contains(variable) Then
                    variables.Add(variable)
                    Yield variable
                End If
            Next
        Next
    End Function

#End Region

#Region " Ejecución "

    <Extension>
    Public Function DataSourceEfectivo(ByVal cat As ICommonCatalog) As IDataSource
        ' Gives Nothing when the catalog has no active data source. Otherwise ActualDatasource of
        ' that source is returned.
        Dim ds As IDataSource = cat.ActiveDataSource()
        If ds Is Nothing Then
            Return Nothing
        End If
        Return ds.ActualDatasource()
    End Function

#Region " Parseo "

    Private Function DefaultParseOptions() As ParseOptions
        ' Built again on every parse, so the user variable reflects CurrentDomain.WindowsUserName
        ' at that moment.
        Dim currentUser As ISqlVariable = AuthenticatedUser.GetUserVariable(CurrentDomain.WindowsUserName)

        Dim options As New ParseOptions
        options.AllowCrossJoins = True
        ' The current user is the only variable supplied. Cross joins are allowed.
        options.Variables = {currentUser}

        Return options
    End Function
    <Extension>
    Public Function ParseSelect(ByVal catalogo As ICommonCatalog, ByVal sydadexSQL As String) As String
        Return catalogo.ParseSelect(sydadexSQL, DefaultParseOptions)
    End Function

    <Extension>
    Public Function ExecuteSelect(ByVal catalog As ICommonCatalog, ByVal sydadexSQL As String) As DataTable
        Return catalog.ExecuteSelect(sydadexSQL, DefaultParseOptions)
    End Function

    <Extension>
    Public Function ExecuteSelect(ByVal catalog As ICommonCatalog, ByVal sydadexSQL As String, ByVal options As ParseOptions) As DataTable
        ' Resolved before the checks but used only in the local path at the end.
        Dim ds As IDataSource = catalog.DataSourceEfectivo()
        ' Order matters. An empty query fails first, then endpoint mode downloads the table and
        ' ignores both options and data source. Only a local query needs a data source.
        If sydadexSQL.IsNullOrEmpty Then
            Throw New NotImplementedException(Language.Literals.TheQueryIsEmpty)
        ElseIf catalog.UsesServerEndPoints Then
            Return catalog.GetDataUrl(sydadexSQL, SchemaMode.Both).DownloadDataTable
        ElseIf ds Is Nothing Then
            Throw New NotImplementedException(Language.Literals.DataSourceIsNotInformed)
        End If
        Dim parsedSql As String = catalog.ParseSelect(sydadexSQL, options)
        Return ds.ExecuteSelect(parsedSql)
    End Function

    <Extension>
    Public Function UsesServerEndPoints(ByVal cat As ICommonCatalog) As Boolean
        ' The null-conditional makes a Nothing catalog return False. With ConnectionMode set to
        ' anything other than Default, queries run locally even when endpoints exist.
        Return cat?.ServerEndpoints IsNot Nothing _
                AndAlso cat.ConnectionMode = ConnectionMode.Default
    End Function
    <Extension>
    Public Function GetDataUrl(ByVal catalog As ICommonCatalog, ByVal sydadexSql As String, ByVal schemaMode As SchemaMode) As Uri
        Dim endPoints As ServerEndpoints = catalog.ServerEndpoints
        Dim sUrl As String
        ' Both uses DataUrl, OnlyData uses DataWithoutSchematUrl, and any other mode, OnlySchema
        ' included, uses SchemaUrl.
        If schemaMode = SchemaMode.Both Then
            sUrl = endPoints.DataUrl
        ElseIf schemaMode = SchemaMode.OnlyData Then
            sUrl = endPoints.DataWithoutSchematUrl
        Else
            sUrl = endPoints.SchemaUrl
        End If
        ' The chosen URL is a format string. Its {0} placeholder receives the Zip form of the
        ' query.
        Return String.Format(sUrl, sydadexSql.Zip).ToUri
    End Function
    <Extension>
    Public Function GetSchema(ByVal catalog As ICommonCatalog, ByVal sydadexSQL As String) As DataTable
        ' Takes ActiveDataSource directly rather than DataSourceEfectivo, and parses with the
        ' default options.
        Dim ds As IDataSource = catalog.ActiveDataSource()
        If catalog.UsesServerEndPoints Then
            Return catalog.GetDataUrl(sydadexSQL, SchemaMode.OnlySchema).DownloadDataTable
        ElseIf ds Is Nothing Then
            Throw New NotImplementedException
        End If
        Dim parsedSql As String = catalog.ParseSelect(sydadexSQL)
        Return ds.GetSchema(parsedSql)
    End Function

    <Extension>
    Public Function ActiveDataSource(ByVal cat As ICommonCatalog) As IDataSource
        If cat Is Nothing Then
            Return Nothing
        ElseIf cat.ConnectionMode = ConnectionMode.Default OrElse cat.CustomConnection Is Nothing Then
            Return cat.DataSource
        End If
        Return cat.CustomConnection
    End Function

#End Region

    <Extension>
    Public Function SelectStmFor(ByVal cat As ICommonCatalog, ByVal sql As String) As SelectStm
        ' Wraps the expression as a single iif column over the catalog's database. Example: sql "A
        ' > 1" on a catalog named Ventas gives "SELECT iif(A > 1) FROM DATABASE Ventas", with the
        ' name passed through EncorchetaSiToca.
        Dim selStm As String = String.Format("SELECT iif({0}) FROM DATABASE {1}", sql, cat.Name.EncorchetaSiToca())
        Return cat.ParseSingleSelect(selStm)
    End Function

    ''' <summary>
    ''' Obtiene la información de las columnas devueltas por la consulta SydadexSQL indicada.
    ''' </summary>
    ''' <param name="cat">El catálogo donde se parseará la consulta.</param>
    ''' <param name="sydadexSql">La consulta SydadexSQL.</param>
    ''' <remarks>El DataSource del catálago debe ser de propósito Validation, de lo contrario
    ''' no se puede garantizar la integridad de datos.</remarks>
    <Extension>
    Public Function GetColumnsOf(ByVal cat As ICommonCatalog, ByVal sydadexSql As String) As IEnumerable(Of IFieldInfo)
        ' Uses Parse rather than ParseSelect, and reads the columns from the DataSourceEfectivo
        ' source.
        Dim sql As String = cat.Parse(sydadexSql)
        Dim ds As IDataSource = cat.DataSourceEfectivo()
        Return ds.GetColumnsOf(sql)
    End Function

    <Extension>
    Public Function VerificarSql(ByVal cat As ICommonCatalog, ByVal expr As IExpression) As Boolean
        ' A missing expression counts as valid.
        If expr Is Nothing Then
            Return True
        End If
        Return cat.VerifySql(expr.SydadexSql).ResultType = ExecutionResultType.Correct
    End Function

    ''' <summary>
    ''' Verifica si el SQL indicado es correcto.
    ''' </summary>
    ''' <param name="cat">El catálogo a partir del cual construir el contexto.</param>
    ''' <param name="sql">El SQL a verificar.</param>
    ''' <returns>Un ExecutionResult con el resultado de la verificación.</returns>
    <Extension>
    Public Function VerifySql(ByVal cat As ICommonCatalog, ByVal sql As String) As ExecutionResult
        'No se verifica SQL vacío o SQL nulo
        If Not String.IsNullOrWhiteSpace(sql) Then
            ' Any exception from building or parsing the wrapped statement becomes an Error result
            ' that carries its message. Null or whitespace SQL skips the check and comes back
            ' Correct with an empty message.
            Try
                'Es necesario verificar que ese campo que se está creando no exista en el catálogo
                'Se verifica en SydadexSQL
                Dim selStm As SelectStm = cat.SelectStmFor(sql)
                cat.Parse(selStm.SydadexSql)
            Catch ex As Exception
                Return New ExecutionResult(ex.Message, ExecutionResultType.Error)
            End Try
        End If
        Return New ExecutionResult(String.Empty, ExecutionResultType.Correct)
    End Function

    <Extension>
    Public Function VerifyObjectNameAndSql(ByVal cat As ICommonCatalog, ByVal biName As String, ByVal sql As String) As ExecutionResult
        Dim resultado As ExecutionResult = Nothing
        ' Checks run in order: empty name, empty definition, definition longer than 1000
        ' characters (measured before trimming), then the SQL check. The first failure is
        ' returned.
        If biName.Trim.IsNullOrEmptyOrSpaces Then
            Return New ExecutionResult(Language.Literals.BusinessItemEmptyNameMessage, ExecutionResultType.Error)
        ElseIf String.IsNullOrEmpty(sql.Trim) Then
            Return New ExecutionResult(Language.Literals.BusinessItemEmptyDefinitionMessage, ExecutionResultType.Error)
        ElseIf sql.Length > 1000 Then
            Return New ExecutionResult(Language.Literals.BusinessItemDefinitionTooLongMessage, ExecutionResultType.Error)
        ElseIf Helper.SetAndReturn(resultado, cat.VerifySql(sql)).ResultType <> ExecutionResultType.Correct Then
            Return resultado
        End If
        ' Success returns a new result with the CorrectElement message rather than the empty
        ' message from VerifySql.
        Return New ExecutionResult(Language.Literals.CorrectElement, ExecutionResultType.Correct) 'Si se requiere verificar el contenido de la condición hay que agregar aquí esa verificación
    End Function

    <Extension>
    Public Function CentralTablesWithPathTo(ByVal cat As ICommonCatalog, ByVal tableToFind As ITable) As IEnumerable(Of ITable)
        ' A central table qualifies when it is the target itself or has at least one join path to
        ' it. FirstOrDefault stops after the first path is found.
        Return cat.CentralTables().Where(Function(t) t Is tableToFind OrElse t.JoinsWithPathTo(tableToFind).FirstOrDefault() IsNot Nothing)
    End Function

    <Extension>
    Public Function FindTable(ByVal cat As ICommonCatalog, ByVal tableName As String, ByVal tableAlias As String) As ITable
        ' Both the name and the alias must match by EsEquivalente. Gives Nothing when no table
        ' matches.
        Return cat.Tables.FirstOrDefault(Function(table) table.TableName.EsEquivalente(tableName) AndAlso table.TableAlias.EsEquivalente(tableAlias))
    End Function

#End Region

#Region " Documentación "

    <Extension>
    Public Sub OpenCatalogDocumentation(ByVal cat As ICommonCatalog)
        ' A documentation URL takes precedence. A file is generated and opened only when there is
        ' no URL and generation returns a file.
        If cat.DocumentationUrl IsNot Nothing Then
            cat.DocumentationUrl.Start()
        Else
            Dim docFile As FileInfo = cat.GenerateDocumentationFile
            If docFile IsNot Nothing Then
                docFile.Start()
            End If
        End If
    End Sub

#End Region

#Region " Limpieza "

    ''' <summary>
    ''' Quita los lenguajes que no disponga este catálago.
    ''' </summary>
    ''' <param name="cat">El catálogo a limpiar.</param>
    <Extension>
    Public Sub DiscardNotUsedTranslations(ByVal cat As ICommonCatalog)
        ' Items are processed in parallel. Each item's translations are copied with ToList first,
        ' so removing entries does not disturb the loop.
        Parallel.ForEach(cat.AllItems(),
                         Sub(bi As ICommonBusinessItem)
                             For Each t As ITranslation In bi.Translations.EmptyIfNull().ToList()
                                 ' A default-language translation moves into Name and is then
                                 ' removed. Translations in languages that are neither default nor
                                 ' secondary are dropped. Example: default es, secondaries {en},
                                 ' translations {es:"Cliente", en:"Customer", fr:"Client"} gives
                                 ' Name "Cliente" and keeps only en.
                                 If t.Language = cat.DefaultLanguage Then
                                     bi.Name = t.Translate
                                     bi.Translations.Remove(t)
                                 ElseIf Not cat.SecondaryLanguages.EmptyIfNull().Contains(t.Language) Then
                                     bi.Translations.Remove(t)
                                 End If
                             Next
                         End Sub)
    End Sub

#End Region

#Region " Documentation Files "

    <Extension>
    Public Function GetBusinessItemByName(ByVal cat As ICommonCatalog, ByVal name As String) As ICommonBusinessItem
        ' Returns the first business item whose Name equals name by the = operator, or Nothing.
        Return cat.AllBusinessItems.Where(Function(b) b.Name = name).FirstOrDefault()
    End Function

    <Extension>
    Public Function IsDocumentationConfigured(ByVal cat As ICommonCatalog) As Boolean
        Return cat.DocumentationLocation IsNot Nothing
    End Function

    <Extension>
    Private Function DocumentationFiles(cat As ICommonCatalog) As List(Of IFileLocation)
        ' A cached list is returned as the same instance, so Add and Remove by callers change the
        ' cache itself.
        If CatalogDocumentationFiles.ContainsKey(cat) Then
            Return CatalogDocumentationFiles(cat)
        ElseIf cat.IsDocumentationConfigured() Then
            Try
                ' Only .md files in the top directory are kept, and only those whose
                ' GuidOfDocumentationItem matches the catalog Guid or the Guid of some item in the
                ' catalog.
                Dim listaDeObjetos As List(Of IBusinessItem) = cat.AllItems().ToList()
                Dim lista As List(Of IFileLocation) =
                    cat.DocumentationLocation.GetFilesTopDirectory(FileExtensions.md) _
                       .Select(Function(file) New With {.file = file, .guid = file.GuidOfDocumentationItem()}) _
                       .Where(Function(fObj) fObj.guid = cat.Guid OrElse listaDeObjetos.Any(Function(item) item.Guid = fObj.guid)) _
                       .Select(Function(b) b.file) _
                       .ToList()
                CatalogDocumentationFiles.Add(cat, lista)
                Return lista
            Catch ex As Exception
                ' On failure the exception goes to ExcepcionSilenciosa and an empty list is
                ' returned without being cached, so the next call scans again.
                ex.ExcepcionSilenciosa()
                Return New List(Of IFileLocation)()
            End Try
        Else
            ' This empty list is not cached either, so anything added to it is not kept.
            Return New List(Of IFileLocation)()
        End If
    End Function

    <Extension>
    Public Function DocumentationFileOf(ByVal cat As ICommonCatalog, ByVal doc As IDocumentableTreeItem) As IFileLocation
        ' The cached file comes first. Without one, the expected path is built when documentation
        ' is configured, even if no file exists there yet.
        Dim documentationFile As IFileLocation = LoadedDocumentationFileOf(cat, doc)
        If documentationFile IsNot Nothing Then
            Return documentationFile
        ElseIf cat.IsDocumentationConfigured() Then
            Return ActualDocumentationFileOf(cat, doc)
        Else
            Return Nothing
        End If
    End Function

    <Extension>
    Private Function LoadedDocumentationFileOf(ByVal cat As ICommonCatalog, ByVal doc As IDocumentableTreeItem) As IFileLocation
        Return DocumentationFiles(cat).FirstOrDefault(Function([file]) [file].GuidOfDocumentationItem = doc.Guid)
    End Function

    <Extension>
    Private Function ActualDocumentationFileOf(ByVal cat As ICommonCatalog, ByVal doc As IDocumentableTreeItem) As IFileLocation
        ' The expected location is DocumentationLocation combined with the item's
        ' DocumentationFileName and the md extension. It need not exist.
        Return cat.DocumentationLocation.Combine(doc.DocumentationFileName(), FileExtensions.md)
    End Function

    <Extension>
    Public Function HasDocumentationFile(ByVal cat As ICommonCatalog, ByVal doc As IDocumentableTreeItem) As Boolean
        ' Checks only the cache, which is built on first use, and does not look at the disk.
        Return LoadedDocumentationFileOf(cat, doc) IsNot Nothing
    End Function

    <Extension>
    Public Function HasDocumentationFileNow(ByVal cat As ICommonCatalog, ByVal doc As IDocumentableTreeItem) As Boolean
        Dim actualFile As IFileLocation = cat.DocumentationFileOf(doc)
        ' Brings the cache in line with the disk. A file that exists but is not cached is added,
        ' and a cached file that is gone is removed.
        Dim actualValue As Boolean = actualFile IsNot Nothing AndAlso actualFile.Exists
        Dim loadedFile As IFileLocation = cat.LoadedDocumentationFileOf(doc)
        If actualValue AndAlso loadedFile Is Nothing Then
            cat.DocumentationFiles().Add(actualFile)
        ElseIf Not actualValue AndAlso loadedFile IsNot Nothing Then
            cat.DocumentationFiles().Remove(loadedFile)
        End If
        Return actualValue
    End Function

    <Extension>
    Public Sub WriteDocumentationFor(ByVal cat As ICommonCatalog, ByVal doc As IDocumentableTreeItem, ByVal documentation As String)
        ' Nothing here means no cached file and no documentation configured, in which case nothing
        ' is written.
        Dim loadedFile As IFileLocation = cat.DocumentationFileOf(doc)
        If loadedFile IsNot Nothing Then
            Dim actualFile As IFileLocation = cat.ActualDocumentationFileOf(doc)
            ' Empty or whitespace-only content means deletion. Both the cached file and the
            ' expected file are removed, then the parent items are checked.
            If documentation.EmptyIfNull().TrimAllWhitespace().IsNullOrEmpty Then
                cat.DeleteDocumentationFile(loadedFile)
                cat.DeleteDocumentationFile(actualFile)
                cat.DeleteParentDocumentationIfNeeded(doc)
            Else
                actualFile.WriteText(documentation)
                ' When the cached file sits at a different path from the expected one, the old
                ' file is deleted after the new one is written.
                If Not actualFile.IsSameLocation(loadedFile) Then
                    cat.DeleteDocumentationFile(loadedFile)
                End If
                If Not cat.DocumentationFiles().Contains(actualFile) Then
                    cat.DocumentationFiles().Add(actualFile)
                End If
            End If
        End If
    End Sub

    <Extension>
    Public Function ReadDocumentationOf(ByVal cat As ICommonCatalog, ByVal doc As IDocumentableTreeItem) As String
        ' Returns Nothing only when DocumentationFileOf cannot resolve a location. Otherwise the
        ' result is whatever TryReadAllText returns.
        Dim documentationFile As IFileLocation = cat.DocumentationFileOf(doc)
        If documentationFile IsNot Nothing Then
            Return documentationFile.TryReadAllText()
        End If
        Return Nothing
    End Function

    <Extension>
    Private Sub DeleteDocumentationFile(ByVal cat As ICommonCatalog, ByVal file As IFileLocation)
        ' The cache entry is removed whatever TryDelete does with the file on disk.
        file.TryDelete()
        If cat.DocumentationFiles().Contains(file) Then
            cat.DocumentationFiles().Remove(file)
        End If
    End Sub

    <Extension>
    Private Sub DeleteParentDocumentationIfNeeded(ByVal cat As ICommonCatalog, ByVal doc As IDocumentableTreeItem)
        ' Recursion climbs parent by parent and stops at an item whose DocumentationParent is
        ' Nothing or at an item that still has documentation content. At each other level both the
        ' loaded and the expected file are removed from disk and from the cache.
        Dim parent As IDocumentableTreeItemContainer = doc?.DocumentationParent()
        If parent IsNot Nothing Then
            If Not cat.ReadDocumentationOf(doc).EmptyIfNull().TrimAllWhitespace().IsNullOrEmpty Then
                Return
            End If
            Dim loadedFile As IFileLocation = cat.LoadedDocumentationFileOf(doc)
            Dim actualFile As IFileLocation = cat.ActualDocumentationFileOf(doc)
            If loadedFile IsNot Nothing Then
                DeleteDocumentationFile(cat, loadedFile)
            End If
            If actualFile IsNot Nothing Then
                DeleteDocumentationFile(cat, actualFile)
            End If
            cat.DeleteParentDocumentationIfNeeded(parent)
        End If
    End Sub

    <Extension>
    Public Function HasDocumentationFile(ByVal cat As ICommonCatalog) As Boolean
        ' Passes the catalog itself as the documentable item, so only the cache is checked for the
        ' catalog's own file.
        Return HasDocumentationFile(cat, cat)
    End Function

    <Extension>
    Public Function ExistsDocumentation(ByVal cat As ICommonCatalog) As Boolean
        ' True when a documentation URL is set or the catalog's own file is in the cache.
        Return cat.DocumentationUrl IsNot Nothing OrElse cat.HasDocumentationFile()
    End Function

    <Extension>
    Public Sub ClearDocumentationFiles(ByVal cat As ICommonCatalog)
        ' After removal, the next documentation call scans the folder again.
        If CatalogDocumentationFiles.ContainsKey(cat) Then
            CatalogDocumentationFiles.Remove(cat)
        End If
    End Sub

#End Region

End Module
