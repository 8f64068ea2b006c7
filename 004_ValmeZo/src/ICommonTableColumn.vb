''' <summary>
''' Adds a data type held as text and a Guid string to ITableColumn.
''' </summary>
Public Interface ICommonTableColumn
    Inherits ITableColumn
    Property DataType As String
    Property Guid As String
End Interface
