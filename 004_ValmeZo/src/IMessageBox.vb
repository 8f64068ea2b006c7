''' <summary>
''' Shows a message, or asks a question answered Cancel, No or Yes.
''' </summary>
Public Interface IMessageBox
    Sub Message(msg As Message)
    Function Question(msg As Message) As QuestionResult
End Interface
