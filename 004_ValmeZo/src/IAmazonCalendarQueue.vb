''' <summary>
''' Queue contract: TryEnqueue takes any object, and EnsureEnqueue takes text.
''' </summary>
Public Interface IAmazonCalendarQueue
    Sub TryEnqueue(obj As Object)
    Sub EnsureEnqueue(txt As String)
End Interface
