''' <summary>
''' Links a named, possibly nullable column to its ITable, with every property settable.
''' </summary>
Public Interface ITableColumn
    Property Table As ITable
    Property Name As String
    Property IsNullable As Boolean
End Interface
