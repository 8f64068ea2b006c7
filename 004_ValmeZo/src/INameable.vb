''' <summary>
''' Gives any implementer a single settable Name string and nothing else.
''' </summary>
Public Interface INameable
    Property Name As String
End Interface
