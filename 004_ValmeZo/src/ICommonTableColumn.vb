Public Interface ICommonTableColumn
    Property DataType As String
    Property Guid As String
End Interface
