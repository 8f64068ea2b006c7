Public Interface IEngineContext
    ''' <summary>
    ''' Spelled Algorythm. Renaming it breaks every implementation of this contract.
    ''' </summary>
    Property Algorythm As String

End Interface
