''' <summary>
''' Gives an object a settable string Key to be identified by.
''' </summary>
Public Interface IStringKey


    Property Key As String
End Interface
