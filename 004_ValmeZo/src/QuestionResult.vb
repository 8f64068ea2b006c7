''' <summary>
''' Holds a three-way answer, with Yes as the default value 0.
''' </summary>
Public Enum QuestionResult
    Yes
    No
    Cancel
End Enum
