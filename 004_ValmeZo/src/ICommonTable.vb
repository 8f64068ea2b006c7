Imports Sydadex.Sql

Public Interface ICommonTable
    Property ForeignKeys As IEnumerable(Of IForeignKey)
    Property TableName As String
    Property TableAlias As String
    Property Subquery As ISydadexConsulta
    Property PkColumns As IEnumerable(Of String)
    Property IsTimeTable As Boolean
    Property YearColumn As String
    Property QuarterColumn As String
    Property MonthColumn As String
    Property OrderColumns As IEnumerable(Of String)
    Property DetailTableAlias As String
    Property AdditionalTables As IEnumerable(Of String)
    Property RowsCount As Integer
    Property WhereClause As IExpression
    Property TableColumns As IEnumerable(Of ITableColumn)
    Property Catalog As ICatalog
    Property Diagram As IDiagram
    Property Materialize As Boolean
End Interface
