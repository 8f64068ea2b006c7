' Holds the settings of an SMTP account and checks them in two stages. TestSmtpConnection speaks
' raw SMTP over a TCP socket and expects the greeting, the HELO reply and, when IsSsl is set, the
' STARTTLS reply. Only if that succeeds does TestSmtpAccount send a real test message through the
' SmtpClient built from the same settings. Results come back as ExecutionResult values that carry
' a localized literal and a severity.
Imports System.Net.Mail
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports System.Net.Sockets
Imports System.Text
Imports System.ComponentModel

<SDL("SMTP ACCOUNT", SerializationModes.RequiresInternalHandler)>
Public Class SmtpAccount

    Public Property Host As String
    Public Property Port As Integer
    Public Property Username As String
    Public Property Password As String
    Public Property IsSsl As Boolean
    Public Property FromAddress As String
    Public Property DisplayName As String


    Public Function SmtpClient() As SmtpClient
        ' Default credentials are used exactly when NetworkCredentials yields Nothing; otherwise
        ' those credentials are passed on.
        Return New SmtpClient With {
            .Host = Me.Host,
            .Port = Me.Port,
            .EnableSsl = Me.IsSsl,
            .DeliveryMethod = SmtpDeliveryMethod.Network,
            .UseDefaultCredentials = Me.NetworkCredentials Is Nothing,
            .Credentials = Me.NetworkCredentials
        }
    End Function

    Public Function TestSmtpAccount() As ExecutionResult
        If Me.TestSmtpConnection Then
            If String.IsNullOrEmpty(Me.Username) Then
                Return New ExecutionResult(Literals.TheUserNameMustBeEntered, ExecutionResultType.Error)
            Else
                Try
                    ' The test mail is sent from the username to that same address, so the
                    ' username has to parse as a mail address; if it does not, MailAddress throws
                    ' and the generic error result is returned.
                    Using smtpClient As SmtpClient = Me.SmtpClient, message As New MailMessage()
                        'Sender e-mail address.
                        message.From = New MailAddress(Me.Username)
                        'Subject of your email
                        message.Subject = "Test email"
                        'Body of your email
                        message.Body = "Test email body"
                        message.To.Add(Me.Username)
                        smtpClient.Send(message)
                    End Using
                    Return New ExecutionResult(Literals.AllAccountDataCorrectlyEvaluated, ExecutionResultType.Correct)

                Catch exSmtp As SmtpException
                    ' A status saying STARTTLS is required is reported as a warning about
                    ' credentials; every other SMTP failure is an error with the exception text
                    ' appended.
                    If exSmtp.StatusCode = SmtpStatusCode.MustIssueStartTlsFirst Then
                        Return New ExecutionResult(Literals.TestsSmtpAccountWrongCredentialsMessage, ExecutionResultType.Warning)
                    Else
                        Return New ExecutionResult(Literals.AnUnidentifiedErrorOccurredWhileSendingTheTestEmail & vbCrLf & vbCrLf & exSmtp.Message, ExecutionResultType.Error)
                    End If
                Catch ex As Exception
                    Return New ExecutionResult(Literals.AnUnidentifiedErrorOccurredWhileSendingTheTestEmail & vbCrLf & vbCrLf & ex.Message, ExecutionResultType.Error)
                End Try
            End If
        Else
            Return New ExecutionResult(Literals.CouldNotConnectMailServerCheckFieldAndRetry, ExecutionResultType.Error)
        End If
    End Function

    Public Function TestSmtpConnection() As Boolean
        Try
            ' Only the first resolved address is tried; resolution, connection and reply-parsing
            ' failures all fall into the Catch and return False.
            Dim hostAdd = System.Net.Dns.GetHostEntry(Host)
            Dim endPoint = New System.Net.IPEndPoint(hostAdd.AddressList(0), Port)
            Using tcpSocket = New Socket(endPoint.AddressFamily, SocketType.Stream, ProtocolType.Tcp)
                tcpSocket.Connect(endPoint)
                If (Not CheckResponse(tcpSocket, 220)) Then Return False

                ' SEND HELO
                SendData(tcpSocket, String.Format("HELO {0}", System.Net.Dns.GetHostName) + vbCrLf)
                If (Not CheckResponse(tcpSocket, 250)) Then Return False

                ' SEND STARTTLS
                If IsSsl Then
                    ' STARTTLS is only requested and its 220 reply checked; no TLS handshake
                    ' follows, and the socket is closed when the Using block ends.
                    SendData(tcpSocket, "STARTTLS" + vbCrLf)
                    If (Not CheckResponse(tcpSocket, 220)) Then
                        tcpSocket.Close()
                        Return False
                    End If
                End If
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Shared Sub SendData(ByVal socket As Socket, ByVal data As String)
        Dim dataBuffer = ASCIIEncoding.ASCII.GetBytes(data)
        socket.Send(dataBuffer, 0, dataBuffer.Length, SocketFlags.None)

    End Sub

    Private Shared Function CheckResponse(ByVal socket As Socket, ByVal expectedCode As Integer) As Boolean
        ' WAIT SERVER
        Dim start = Now
        ' Polls every 100 ms for incoming bytes and gives up, returning False, once
        ' start.SecondsElapsed(2) exceeds 10.
        While socket.Available = 0
            If start.SecondsElapsed(2) > 10 Then Return False
            Threading.Thread.Sleep(100)
        End While

        ' CHECK RESPONSE
        Dim response = New Byte(1023) {}
        socket.Receive(response, 0, socket.Available, SocketFlags.None)
        ' The reply code is read from the first three characters, so "250 OK" parses to 250; a
        ' reply that does not start with digits throws to the caller.
        If Convert.ToInt32(ASCIIEncoding.ASCII.GetString(response).Substring(0, 3)) = expectedCode Then
            Return True

        Else
            Return False
        End If
    End Function
End Class
