Imports Sydadex.Sql
Imports ValmeZo.Language

''' <summary>
''' Shared entry point for messages and yes/no questions, sent to an IMessageBox implementation when
''' one can be created.
''' </summary>
Public MustInherit Class UserInteraction
    Implements IStatic
#Region "Properties"
    Private Shared _MessageBox As IMessageBox
    Friend Shared ReadOnly Property MessageBox As IMessageBox
        Get
            ' Created lazily on first use and not while testing, so test runs see Nothing and take
            ' the fallback paths below.
            If _MessageBox Is Nothing AndAlso Not CurrentDomain.IsTesting Then
                _MessageBox = DirectCast(GetType(IMessageBox).Create(Nothing), IMessageBox)
            End If
            Return _MessageBox
        End Get
    End Property
#End Region
#Region "Private functions"
    Friend Shared Sub Mensaje(msg As Message)
        If MessageBox Is Nothing Then
            ' Without a box, any non-Info message becomes a SydadexException carrying its text and
            ' inner exception; Info is traced when testing and otherwise dropped.
            If msg.MessageType <> MessageType.Info Then
                Throw New SydadexException(msg.Message, msg.Excepcion)
            ElseIf CurrentDomain.IsTesting Then
                Trace.WriteLine(msg.Message, msg.MessageType.ToString)
            End If
        Else
            MessageBox.Message(msg)
        End If
    End Sub

    Private Shared Function Question(msg As Message) As QuestionResult
        ' Questions have no fallback, so with no box created, as while testing, every question
        ' method throws.
        If MessageBox Is Nothing Then Throw New SydadexException(Literals.MessageOutputNotSet)
        Return MessageBox.Question(msg)
    End Function

#End Region
    Public Shared Function BoxCancelable(msg As String) As Boolean
        ' Shown as a cancelable Info message; only Yes gives True, and every other answer gives
        ' False.
        Return Question(New Message(msg, MessageType.Info, True)) = QuestionResult.Yes
    End Function

    Public Shared Sub BoxWarning(msg As String)
        Mensaje(New Message(msg, MessageType.Warning))
    End Sub

    Public Shared Sub BoxError(msg As String)
        Mensaje(New Message(msg, MessageType.Error))
    End Sub

    Public Shared Sub Box(msg As String)
        Mensaje(New Message(msg, MessageType.Info))
    End Sub

    Public Shared Sub Box(msg As String, ex As Exception)
        Mensaje(New Message(msg, ex))
    End Sub

    Public Shared Sub Box(ex As Exception)
        Mensaje(New Message(ex))
    End Sub
    Public Shared Sub Box(ex As Exception, infoExtra As String)
        Mensaje(New Message(ex) With {.AdditionalInformation = infoExtra})
    End Sub

    Public Shared Sub BoxError(ex As Exception)
        ' Shows the full stack trace as an error, not just the exception message.
        BoxError(ex.FullStackTrace)
    End Sub

    Public Shared Sub Box(exeResult As ExecutionResult)
        ' Result types other than Correct, Warning and Error show nothing.
        If exeResult.ResultType = ExecutionResultType.Correct Then
            Box(exeResult.Message)
        ElseIf exeResult.ResultType = ExecutionResultType.Warning Then
            UserInteraction.BoxWarning(exeResult.Message)
        ElseIf exeResult.ResultType = ExecutionResultType.Error Then
            UserInteraction.BoxError(exeResult.Message)
        End If
    End Sub
    Public Shared Sub Box(exeResult As JoinVerification)
        ' Duration, when present, is rounded to two places; a Correct result normally shows only
        ' this preamble and drops its message.
        Dim preambulo = String.Format(Literals.JoinDateAndDurationOfVerificationParameters, exeResult.Date.ToLocalDateTimeString, exeResult.Duration?.Round(2))
        If exeResult.ResultType = ExecutionResultType.Correct AndAlso exeResult.Message.IsNotNullOrEmpty Then
            ' A Correct result with a message but no duration shows just that message, skipping
            ' the preamble.
            If exeResult.Duration Is Nothing Then
                Box(exeResult.Message)
                Return
            End If
        End If
        If exeResult.ResultType = ExecutionResultType.Correct Then
            Box(preambulo)
        ElseIf exeResult.ResultType = ExecutionResultType.Warning Then
            UserInteraction.BoxWarning(preambulo & vbCrLf & vbCrLf & exeResult.Message)
        ElseIf exeResult.ResultType = ExecutionResultType.Error Then
            UserInteraction.BoxError(preambulo & vbCrLf & vbCrLf & exeResult.Message)
        End If
    End Sub

    Public Shared Function Question(lines As IEnumerable(Of String)) As Boolean
        ' Lines are separated by a blank line, e.g. {"A","B"} becomes A, an empty line, then B.
        Return Question(String.Join(vbCrLf & vbCrLf, lines))
    End Function

#Region "Preguntas"

    Public Shared Function Question(msg As String) As Boolean
        Return Question(New Message(msg, MessageType.Question)) = QuestionResult.Yes
    End Function

    Public Shared Function WarningQuestion(msg As String) As Boolean
        Return Question(New Message(msg, MessageType.WarningQuestion)) = QuestionResult.Yes
    End Function

    Public Shared Function PreguntaCancelable(msg As String, mostrarNo As Boolean) As Boolean
        ' mostrarNo is passed to Message along with the cancelable flag; only Yes gives True.
        Return Question(New Message(msg, MessageType.Question, True, mostrarNo)) = QuestionResult.Yes
    End Function
    Public Shared Function PreguntaCancelable(msg As String) As QuestionResult
        ' Returns the raw QuestionResult so callers can tell apart answers that the Boolean
        ' overloads collapse to False.
        Return Question(New Message(msg, MessageType.Question, True))
    End Function

#End Region
    Public Shared Function TryHandlingErrorMessages(Of T)(f As Func(Of T)) As T
        Try
            Return f()
        Catch ex As Exception
            ' The exception is reported through Box; the caller then gets Nothing, which for a
            ' value type T equals its default and cannot be told from a real result.
            Box(ex)
            Return Nothing
        End Try
    End Function
    Public Shared Function TryHandlingErrorMessages(action As Action) As Boolean
        Try
            action.Invoke
            Return True
        Catch ex As Exception
            ' Same reporting as above, with False telling the caller the action failed.
            Box(ex)
            Return False
        End Try
    End Function

End Class
