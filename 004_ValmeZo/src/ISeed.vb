''' <summary>
''' Exposes one Hash function whose string result each implementer computes.
''' </summary>
Public Interface ISeed
    Function Hash() As String
End Interface
