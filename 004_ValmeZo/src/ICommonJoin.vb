Imports Sydadex.Sql

Public Interface ICommonJoin
    Inherits IJoinVerifiable
    Property JoinSubtype As JoinSubType
    Property JoinType As JoinType
    Property Predicate As IExpression
    Property UsingColumnsTable1 As IEnumerable(Of String)
    Property UsingColumnsTable2 As IEnumerable(Of String)
    Function Table1() As ITable
    Function Table2() As ITable
End Interface
