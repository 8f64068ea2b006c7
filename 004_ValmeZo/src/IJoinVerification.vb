' Result of verifying a join: a message, an outcome, a date and an optional Double duration.
Imports Sydadex.Sql

<SDL("JOIN VERIFICATION", SerializationModes.Default Or SerializationModes.Database)>
Public Interface IJoinVerification
    Property Message As String
    Property ResultType As ExecutionResultType
    Property [Date] As DateTime
    Property Duration As Double?
End Interface
