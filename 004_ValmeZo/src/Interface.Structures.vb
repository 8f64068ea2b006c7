''' <summary>
''' Answer to a question: Cancel, No or Yes, numbered 0 to 2.
''' </summary>
Public Enum QuestionResult
    Cancel
    No
    Yes
End Enum
