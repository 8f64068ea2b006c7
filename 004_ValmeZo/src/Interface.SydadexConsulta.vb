' Declares the query-model interfaces: a parameter listener, a query column, and two predicate
' shapes that share IQueryPredicateBase. A multi-predicate combines sub-predicates by a union
' type. A plain predicate pairs a left expression with a list of expressions. Because
' sub-predicates can be either shape, predicates nest into a tree. Both predicate types carry
' Highest serialization priority.
Imports Sydadex.Sql

''' <summary>
''' Receives the changed parameters through OnParametersUpdated, while Parameters holds its
''' parameters.
''' </summary>
Public Interface IParameterDependent

    Sub OnParametersUpdated(updatedParameters As IEnumerable(Of Parameter))

    Property Parameters As IEnumerable(Of Parameter)

End Interface

<SDL("QUERY COLUMN", SerializationModes.Default Or SerializationModes.Database)>
<DontSerializeDefaultValue>
Public Interface IQueryColumn

    ''' <summary>
    ''' SerializationOrder(2) fixes this property's place among the written members. It defaults to
    ''' True.
    ''' </summary>
    <SerializationOrder(2)>
    <DefaultValue(True)>
    Property IsAutomaticAlias As Boolean

    Property Expression As IExpression

    Property IsCalculated As Boolean

    ''' <summary>
    ''' Defaults to True. With DontSerializeDefaultValue, it is written only when False.
    ''' </summary>
    <DefaultValue(True)>
    <DontSerializeDefaultValue>
    Property IsMeasure As Boolean

    Property FontProperties As IFontProperties

    <DefaultValue(True)>
    Property IsVisible As Boolean

    ''' <summary>
    ''' Order and OrderMode both default to -1, the value of OrderMode.None.
    ''' </summary>
    <DefaultValue(-1)>
    Property Order As Integer

    <DefaultValue(ValmeZo.OrderMode.None)>
    Property OrderMode As OrderMode

    Property IsKey As Boolean
    Property Format As IFormat
    Property IsEnabled As Boolean
    ReadOnly Property Columns As QueryColumnCollection
    ReadOnly Property AliasInterno As String
    Property [Alias] As String
    ReadOnly Property FormatString As String
    ReadOnly Property AggregationFunction As AggregationTypes
    ReadOnly Property ConditionalFormatting As String
    Function TieneListaValores() As Boolean
    Function HasHyperlinkFieldDefined() As Boolean
    Function CompararValoresDeOrdenacionPersonalizada(value1 As Object, value2 As Object) As Integer
    Function EsCompatibleCon(objetoFiltrado As IExpression) As Boolean
End Interface

<SDL("QUERY MULTIPREDICATE", SerializationModes.Default Or SerializationModes.Database)>
<SerializationPriority(SerializationPriorities.Highest)>
Public Interface IQueryMultiPredicate
    Inherits IQueryPredicateBase

    Property UnionType As TiposUnionFiltros

    Property SubPredicates As IEnumerable(Of IQueryPredicateBase)

End Interface

<SDL("QUERY PREDICATE", SerializationModes.Default Or SerializationModes.Database)>
<SerializationPriority(SerializationPriorities.Highest)>
Public Interface IQueryPredicate
    Inherits IQueryPredicateBase

    Property LeftPart As IExpression

    Property LeftPartPredicates As IEnumerable(Of IQueryPredicateBase)

    Property Expressions As IEnumerable(Of IExpression)

End Interface
