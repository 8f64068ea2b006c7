' Sends messages to one fixed SQS queue through the base class, with anonymous credentials.
' TryEnqueue serialises an object and passes the send to AsyncTry. EnsureEnqueue sends raw text
' synchronously and throws a WebException on a non-success status.
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Public Class AmazonCalendarQueue
    Inherits AmazonQueueSQS
    Implements IAmazonCalendarQueue

    Public Shared CalendarQueueUrl As Uri = ToUri("https://sqs.eu-west-1.amazonaws.com/123456789012/Calendar")

    Public Sub New()
        MyBase.New(CalendarQueueUrl)
    End Sub

    Public Sub TryEnqueue(obj As Object) Implements IAmazonCalendarQueue.TryEnqueue
        Dim json = CoreModule.SydadexSerialize(obj)
        AsyncTry(Sub() EnqueueText(json))
    End Sub

    Public Sub EnsureEnqueue(txt As String) Implements IAmazonCalendarQueue.EnsureEnqueue
        If Not EnqueueText(txt).IsSuccessStatusCode Then Throw New Net.WebException
    End Sub

End Class
