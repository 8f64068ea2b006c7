' Wraps one SQS queue, identified by its URL, with a client built once in the constructor. The
' region comes from the URL host, and the credentials are anonymous when no key is given. Each
' operation blocks on the async SDK call through Result and returns the HTTP status or the
' received message.
Imports System.Net
Imports Amazon.SQS.Model
Imports Sydadex.Sql

Public Class AmazonQueueSQS

    Public ReadOnly ServiceUrl As Uri
    Public Property Credentials As Amazon.Runtime.AWSCredentials
    Private Client As Amazon.SQS.AmazonSQSClient

    Public Sub New(url As Uri, key As AmazonKey)
        ServiceUrl = url

        If key Is Nothing Then
            Credentials = New Amazon.Runtime.AnonymousAWSCredentials
        Else
            Credentials = key.Credentials
        End If

        ' AmazonRegionEndpoint takes the third host label from the end, so
        ' sqs.eu-west-1.amazonaws.com gives eu-west-1.
        Client = New Amazon.SQS.AmazonSQSClient(Credentials, ServiceUrl.AmazonRegionEndpoint)
    End Sub

    Public Sub New(url As Uri)
        Me.New(url, Nothing)
    End Sub

    Public Function EnqueueText(message As String) As HttpStatusCode
        Dim request As New SendMessageRequest(ServiceUrl.ToString, message)
        Return Client.SendMessageAsync(request).Result.HttpStatusCode
    End Function

    Public Function Enqueue(Of T)(message As T) As HttpStatusCode
        Return EnqueueText(message.SydadexSerialize)
    End Function

    Public Function GetMessage() As Message
        Dim request As New ReceiveMessageRequest
        request.MaxNumberOfMessages = 1
        request.QueueUrl = ServiceUrl.ToString
        ' At most one message is requested, so SingleOrDefault returns Nothing when the queue is
        ' empty.
        Return Client.ReceiveMessageAsync(request).Result.Messages.SingleOrDefault
    End Function

    Public Function Delete(msg As Message) As HttpStatusCode
        Dim request As New DeleteMessageRequest
        request.QueueUrl = ServiceUrl.ToString
        ' Deletion needs the receipt handle from a message returned by GetMessage.
        request.ReceiptHandle = msg.ReceiptHandle
        Return Client.DeleteMessageAsync(request).Result.HttpStatusCode
    End Function

End Class
