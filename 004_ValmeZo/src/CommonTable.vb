' Holds plain data classes for table definitions, columns, font styling and column ordering, an
' engine action that runs a conditional CREATE statement, and a cube that loads from serialized
' text and builds a SELECT over a source catalog. A cube is deserialized into itself first, then
' Initialize binds its predicates and re-parses each item's expression against whatever
' SourceCatalog that deserialization left. Setting SourceCatalogLocation loads the catalog and
' passes it to Predicates, and each predicate setter copies the current catalog into its new
' MultiPredicate. The SELECT text built by SydadexSqlSentence is what AtomicQueries and
' FullJoinQuery parse.
Imports System.Collections.Generic
Imports Sydadex.Sql

Public Class CommonTable
  Implements ICommonTable

  ''' <summary>
  ''' Starts the three collections as empty arrays, so enumerating them right after construction
  ''' yields nothing instead of failing on Nothing.
  ''' </summary>
  Public Sub New()
    ForeignKeys = {}
    PkColumns = {}
    AdditionalTables = {}
  End Sub

  Public Property ForeignKeys As IEnumerable(Of IForeignKey) Implements ICommonTable.ForeignKeys

  Public Property TableName As String Implements ICommonTable.TableName

  ''' <summary>
  ''' With no alias set, the getter falls back to the last piece that
  ''' DividePorPuntosConsiderandoCorchetes returns for TableName, so setting the alias to Nothing or
  ''' an empty string restores that fallback; if TableName is also Nothing, the stored value is
  ''' returned as is.
  ''' </summary>
  Public Property TableAlias As String Implements ICommonTable.TableAlias
    Get
      If _TableAlias.IsNullOrEmpty And TableName IsNot Nothing Then
        Return TableName.DividePorPuntosConsiderandoCorchetes.Last
      Else
        Return _TableAlias
      End If
    End Get
    Set(value As String)
      _TableAlias = value
    End Set
  End Property

  Private _TableAlias As String

  Public Property Subquery As ISydadexConsulta Implements ICommonTable.Subquery

  Public Property PkColumns As IEnumerable(Of String) Implements ICommonTable.PkColumns

  Public Property IsTimeTable As Boolean Implements ICommonTable.IsTimeTable

  Public Property YearColumn As String Implements ICommonTable.YearColumn

  Public Property QuarterColumn As String Implements ICommonTable.QuarterColumn

  Public Property MonthColumn As String Implements ICommonTable.MonthColumn

  Public Property OrderColumns As IEnumerable(Of String) Implements ICommonTable.OrderColumns

  Public Property DetailTableAlias As String Implements ICommonTable.DetailTableAlias

  Public Property AdditionalTables As IEnumerable(Of String) Implements ICommonTable.AdditionalTables

  Public Property RowsCount As Integer Implements ICommonTable.RowsCount

  Public Property WhereClause As IExpression Implements ICommonTable.WhereClause

  Public Overridable Property TableColumns As IEnumerable(Of ITableColumn) Implements ICommonTable.TableColumns

  <NoSerialize> Public Overridable Property Catalog As ICatalog Implements ICommonTable.Catalog

  Public Property Diagram As IDiagram Implements ICommonTable.Diagram

  Public Property Materialize As Boolean Implements ICommonTable.Materialize

End Class

<SerializationPriority(SerializationPriorities.CreateGuid)>
Public Class CommonTableColumn
  Implements ICommonTableColumn

  Public Property DataType As String Implements ICommonTableColumn.DataType

  Public Property Table As ITable Implements ITableColumn.Table

  Public Property Name As String Implements ITableColumn.Name

  Public Property Guid As String Implements ICommonTableColumn.Guid

  Public Property IsNullable As Boolean Implements ITableColumn.IsNullable

End Class

Public Class FontProperties
  Implements IFontProperties
  Public Const NormalTickness As Double = 1.25
  Public Const ThickTickness As Double = 3
  Public Shared ReadOnly LongDashDashes As IEnumerable(Of Double) = {10, 10}

  Public Property AllCapitals As Boolean Implements IFontProperties.AllCapitals

  Public Property ForegroundColor As NamedColor Implements IFontProperties.ForegroundColor

  Public Property FontSize As Double? Implements IFontProperties.FontSize

  Public Property Subscript As Boolean Implements IFontProperties.Subscript

  Public Property Superscript As Boolean Implements IFontProperties.Superscript

  Public Property IsBold As Boolean Implements IFontProperties.IsBold

  Public Property IsItalic As Boolean Implements IFontProperties.IsItalic

  Public Property FontName As String Implements IFontProperties.FontName

  ''' <summary>
  ''' Both enum defaults are None, so a fresh instance counts as empty in IsEmpty.
  ''' </summary>
  Public Property UnderlineType As UnderlineTypes = UnderlineTypes.None Implements IFontProperties.UnderlineType

  Public Property UnderlineColor As NamedColor Implements IFontProperties.UnderlineColor

  Public Property StrikeoutType As StrikeoutTypes = StrikeoutTypes.None Implements IFontProperties.StrikeoutType

  ''' <summary>
  ''' Returns True only when every property is at its default: flags False, colors Nothing, FontName
  ''' null or empty, FontSize without a value, and underline and strikeout None. Setting only
  ''' FontSize to 12 already makes it non-empty, and any new property must be added here to be
  ''' counted.
  ''' </summary>
  Public Function IsEmpty() As Boolean Implements IFontProperties.IsEmpty
    Return Not AllCapitals AndAlso
      Not IsBold AndAlso
      Not IsItalic AndAlso
      ForegroundColor Is Nothing AndAlso
      FontName.IsNullOrEmpty AndAlso
      Not FontSize.HasValue AndAlso
      UnderlineType = UnderlineTypes.None AndAlso
      UnderlineColor Is Nothing AndAlso
      StrikeoutType = StrikeoutTypes.None AndAlso
      Not Subscript AndAlso
      Not Superscript
  End Function

End Class

Public Class ColumnOrder
  Implements IColumnOrder

  Public Property ColumnName As String Implements IColumnOrder.ColumnName

  Public Property OrderMode As OrderMode Implements IColumnOrder.OrderMode

End Class

Public Class CreateIfNotExistsAction
  Inherits EngineAction

  ''' <summary>
  ''' The SQL text is built once here from the type's description and the name passed through
  ''' EncorchetaSiToca; ToString builds a shorter form without IF NOT EXISTS.
  ''' </summary>
  Public Sub New(objectType As DataBaseObjectTypes, name As String)
    Ob_jectName = name
    Ob_jectType = objectType
    SydadexSQL = $"CREATE {Ob_jectType.DescriptionAttribute} IF NOT EXISTS {Ob_jectName.EncorchetaSiToca}"
  End Sub
  Private ReadOnly Ob_jectType As DataBaseObjectTypes
  Private ReadOnly Ob_jectName As String

  ''' <summary>
  ''' When creating a database on a SQL Server connection, the connection is copied by a serialize
  ''' and deserialize round trip and DatabaseName is cleared on the copy only, so the shared
  ''' connection keeps its database. The statement is then run through jobEngine in every case, and
  ''' the log line uses ToString.
  ''' </summary>
  Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
    If Ob_jectType = DataBaseObjectTypes.Database AndAlso TypeOf jobEngine.Connection Is DatasourceSqlServer Then
      Dim SqlServerSource = CType(jobEngine.Connection, DatasourceSqlServer).SydadexSerialize.SydadexDeserialize(Of DatasourceSqlServer)
      SqlServerSource.DatabaseName = Nothing
      SqlServerSource.ExecuteNonQuerySydadexSql(SydadexSQL, jobEngine)
    End If
    jobEngine.Execute(SydadexSQL)
    logger.WriteLine(String.Format(Language.Literals.ParameterCorrectlyExecuted, Me.ToString))
  End Sub

  Public Overrides Function ToString() As String
    Return $"CREATE {Ob_jectType.DescriptionAttribute} {Ob_jectName}"
  End Function

End Class

Public Class Cube
  Implements ICube

  ''' <summary>
  ''' A new cube gets an 8-character guid from Maths.CreateGuid, no items and an empty predicate
  ''' set.
  ''' </summary>
  Public Sub New()
    Guid = Maths.CreateGuid(8)
    CubeItems = New List(Of ICubeItem)
    Predicates = New MultiPredicate
  End Sub

  ''' <summary>
  ''' Defaults are set before deserializing, so properties missing from the text keep them.
  ''' Predicates must exist before the text is applied, because the SourceCatalogLocation setter
  ''' writes into it.
  ''' </summary>
  Public Sub New(cube As String, baseDirectory As IO.DirectoryInfo)
    Guid = Maths.CreateGuid(8)
    CubeItems = New List(Of ICubeItem)
    Predicates = New MultiPredicate
    cube.SydadexDeserializeInto(Me, baseDirectory.ToGenericPathString)
    Initialize()
  End Sub

  ''' <summary>
  ''' CubeLocation is assigned after the chained constructor finishes, so it replaces any value the
  ''' text supplied, and Name is still unset while Initialize runs.
  ''' </summary>
  Public Sub New(cubeLocation As FileLocation)
    Me.New(cubeLocation.ReadAllText, cubeLocation.File?.Directory)
    Me.CubeLocation = cubeLocation
  End Sub

  ''' <summary>
  ''' Flattens each top-level item with its own AllItems. Because the lambda parameter is typed
  ''' CubeItem, every element of CubeItems must be a CubeItem.
  ''' </summary>
  Public Function AllItems() As IEnumerable(Of CubeItem)
    Return CubeItems.SelectMany(Function(i As CubeItem) i.AllItems)
  End Function

  ''' <summary>
  ''' Each expression is turned back into SQL text and parsed again against SourceCatalog, which
  ''' binds the deserialized expressions to the loaded catalog.
  ''' </summary>
  Sub Initialize()
    Predicates.Catalog = SourceCatalog
    For Each Ci In AllItems()
      If Ci.Expression IsNot Nothing Then
        Ci.Expression = Ci.Expression.SydadexSql.ToExpression(SourceCatalog)
      End If
    Next
  End Sub

  Public Property Guid As String Implements ICube.Guid

  Public Property Connection As IDataSource Implements ICube.Connection

  Public Property CubeItems As List(Of ICubeItem) Implements ICube.CubeItems

  Public WithEvents Predicates As MultiPredicate

  ''' <summary>
  ''' The getter always returns Nothing; reading the predicates back goes through CubePredicates,
  ''' which returns Predicates.SubPredicates.
  ''' </summary>
  Private Property ICube_Predicates As ISydadexConsulta Implements ICube.Predicates
    Get
      Return Nothing
    End Get
    Set(value As ISydadexConsulta)
      Predicates = New MultiPredicate(value) With {.Catalog = SourceCatalog}
    End Set
  End Property

  Private Property ICube_CubePredicates As IEnumerable(Of IQueryPredicateBase) Implements ICube.CubePredicates
    Get
      Return Predicates.SubPredicates
    End Get
    Set(value As IEnumerable(Of IQueryPredicateBase))
      Predicates = New MultiPredicate(value) With {.Catalog = SourceCatalog}
    End Set
  End Property

  Public Property SourceCatalogLocation As FileLocation Implements ICube.SourceCatalogLocation
    Get
      Return _SourceCatalogLocation
    End Get
    Set(location As FileLocation)
      ' Deserializes the catalog from the new location, clears it when the location is Nothing,
      ' and then updates Predicates so both use the same catalog.
      _SourceCatalogLocation = location
      SourceCatalog = If(location Is Nothing, Nothing, _SourceCatalogLocation.SydadexDeserialize(Of ICommonCatalog))
      Predicates.Catalog = SourceCatalog
    End Set
  End Property
  Public Overloads Property SourceCatalog As ICommonCatalog Implements ICube.SourceCatalog
  Private _SourceCatalogLocation As FileLocation

  Public ReadOnly Property DataBaseSchema As String Implements ICube.DataBaseSchema
    Get
      ' A catalog named Sales with guid AB12CD34 gives Sales_AB12CD34, passed through
      ' EncorchetaSiToca. Without a catalog the result is Nothing.
      Return If(SourceCatalog Is Nothing, Nothing, $"{SourceCatalog.Name}_{Guid}".EncorchetaSiToca)
    End Get
  End Property

  Public Const CUBES_DATABASE As String = "SYDADEX CUBES"

  Public ReadOnly Property Name As String Implements ICube.Name
    Get
      ' Nothing when the cube has no location.
      Return CubeLocation?.FileNameWithoutExtension()
    End Get
  End Property

  Public Property CubeLocation As FileLocation Implements ICube.CubeLocation

  Public ReadOnly Property SydadexSqlSentence As String Implements ICube.SydadexSqlSentence
    Get
      ' Builds SELECT, then one line per non-folder item, joined by a comma and newline, then FROM
      ' DATABASE with the catalog name. The WHERE line is added only when Predicados has entries.
      ' An item Total with expression SUM(x) becomes a tab, then SUM(x), then the bracketed name
      ' from EncorchetaSiToca.
      If SourceCatalog Is Nothing Then Throw New SydadexException(Language.Literals.SourceCatalogOfCubeNotSet)
      Dim StringBuilder As New System.Text.StringBuilder
      StringBuilder.AppendLine("SELECT")
      ' Folder items are skipped, and every other item must have an Expression, because its
      ' SydadexSql is read without a Nothing check.
      Dim ColItems = AllItems().Where(Function(i) Not i.IsFolder).Select(Function(i) $"{vbTab}{i.Expression.SydadexSql} {i.Name.EncorchetaSiToca}")
      StringBuilder.AppendLine(String.Join("," & vbNewLine, ColItems))
      StringBuilder.AppendLine($"FROM DATABASE {SourceCatalog.Name.EncorchetaSiToca}")
      If Predicates.Predicados.Count > 0 Then
        StringBuilder.AppendLine($"WHERE {Predicates.SydadexSql}")
      End If
      Return StringBuilder.ToString
    End Get
  End Property

  Function AtomicQueries() As IEnumerable(Of IAtomicQuery) Implements ICube.AtomicQueries
    ' Parses the generated sentence as a single select and returns its atomic queries.
    Return SourceCatalog.ParseSingleSelect(SydadexSqlSentence, Nothing).AtomicQueries
  End Function

  Function FullJoinQuery() As ISydadexConsulta Implements ICube.FullJoinQuery
    ' Parsing takes two steps, Parse and then ParseSingleSelect on that result. With no catalog,
    ' the null-conditional skips building the sentence and Nothing is returned.
    Dim Sentence = SourceCatalog?.Parse(SydadexSqlSentence, Nothing)
    Return SourceCatalog?.ParseSingleSelect(Sentence, Nothing)
  End Function

  Sub Save() Implements ICube.Save
    ' Does nothing without a file. Otherwise it creates the folder if needed and then writes the
    ' serialized cube.
    If CubeLocation?.File Is Nothing Then Exit Sub
    CubeLocation.File.Directory.CreateIfNotExists
    CubeLocation.File.WriteText(Me.SydadexSerialize)
  End Sub

  Sub Delete() Implements ICube.Delete
    If CubeLocation?.File Is Nothing Then Return
    ' Removes only the file on disk, and only if it exists now; the cube in memory is left
    ' unchanged.
    If CubeLocation.File.ExistsNow Then
      CubeLocation.File.Delete()
    End If
  End Sub

  Public ReadOnly Property IsSydadexServerSource As Boolean Implements ICube.IsSydadexServerSource
    Get
      ' SourceCatalog must be set here, since unlike DataBaseSchema there is no Nothing check.
      Return SourceCatalog.UsesServerEndPoints
    End Get
  End Property

End Class
