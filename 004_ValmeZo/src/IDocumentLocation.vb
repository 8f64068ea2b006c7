''' <summary>
''' Reports through a get-only IsReadOnly flag whether a document location is read-only.
''' </summary>
Public Interface IDocumentLocation
    ReadOnly Property IsReadOnly As Boolean
End Interface
