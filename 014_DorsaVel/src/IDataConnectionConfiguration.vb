''' <summary>
''' Reads and stores the selected data source and the selected provider as strings.
''' </summary>
Public Interface IDataConnectionConfiguration
    Function GetSelectedSource() As String
    Sub SaveSelectedSource(provider As String)
    Function GetSelectedProvider() As String
    Sub SaveSelectedProvider(provider As String)
End Interface
