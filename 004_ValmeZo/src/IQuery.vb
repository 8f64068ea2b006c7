Imports Sydadex.Sql
''' <summary>
''' Also exposes SydadexSql() through ISydadexSqlStringQuery.
''' </summary>
<SDL("QUERY")>
<DontSerializeDefaultValue>
Public Interface IQuery
    Inherits ISydadexSqlStringQuery

    ''' <summary>
    ''' Lista de columnas en la consulta
    ''' </summary>
    Property Columns As IEnumerable(Of IQueryColumn)

    ''' <summary>
    ''' Read-only and marked NoSerialize.
    ''' </summary>
    <NoSerialize>
    ReadOnly Property ParameterDependent() As IParameterDependent

#Region "TOP Elements"
    <DontSerializeEmpty>
    Property Predicates As IEnumerable(Of IQueryPredicateBase)

    <DontSerializeEmpty>
    Property TopOrderBy As IEnumerable(Of IColumnOrder)

    <DontSerializeEmpty>
    Property TopGroupBy As IEnumerable(Of String)

    ''' <summary>
    ''' Same type as Columns but a separate property.
    ''' </summary>
    Property Columns1 As IEnumerable(Of IQueryColumn)

#End Region


    Function NewColumn() As QueryColumn
End Interface
