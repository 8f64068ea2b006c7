Imports Sydadex.Sql

''' <summary>
''' Extends ITable with foreign keys, an optional subquery, its columns, a diagram and a Materialize
''' flag.
''' </summary>
Public Interface ICommonTable
    Inherits ITable
    Property ForeignKeys As IEnumerable(Of IForeignKey)
    Property Subquery As ISydadexConsulta
    ''' <summary>
    ''' PkColumns holds plain column names, whereas TableColumns holds ITableColumn objects.
    ''' </summary>
    Property PkColumns As IEnumerable(Of String)
    Property TableColumns As IEnumerable(Of ITableColumn)
    Property Diagram As IDiagram
    Property Materialize As Boolean
End Interface
