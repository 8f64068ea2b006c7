' Starts a file with arguments built from Params as "/name:value" switches and captures both
' stdout and stderr. Any stderr text fails the action with that text as the message. Otherwise
' stdout is logged, followed by an "executed" line. The exit code is not checked.
Imports System.IO
Imports Sydadex.Sql

<SDL("START")>
<Category("Sistema")>
Public Class StartAction
    Inherits EngineAction

    Public Property Filename As FileInfo
    Public Property Params As IEnumerable(Of ISqlVariable)

    Public Function Arguments(engine As EngineContext) As String
        ' For a parameter Name with string value "abc" and a parameter Verbose with a non-string
        ' value, this gives "/Name:abc /Verbose".
        Return String.Join(" ", ArgumentList(engine))
    End Function

    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
        Using process As New System.Diagnostics.Process()
            process.StartInfo.FileName = Filename.FullName
            process.StartInfo.Arguments = Arguments(jobEngine)
            process.StartInfo.RedirectStandardError = True
            process.StartInfo.RedirectStandardOutput = True
            ' Stream redirection requires UseShellExecute to be False.
            process.StartInfo.UseShellExecute = False
            process.Start()
            ' Stderr is drained asynchronously while stdout is read synchronously, so neither pipe
            ' can fill and stall the child.
            Dim errorTask = process.StandardError.ReadToEndAsync()
            Dim s = process.StandardOutput.ReadToEnd()
            Dim e = errorTask.Result
            process.WaitForExit()
            ' Even harmless stderr output, or output alongside exit code 0, fails the action, and
            ' stdout is then not logged.
            If String.IsNullOrEmpty(e) = False Then Throw New SydadexException(e)
            logger.WriteLine(s)
        End Using
        logger.WriteLine(Language.Literals.Executed)
    End Sub

    ''' <summary>
    ''' As an iterator this runs lazily. A parameter name containing a space throws only while
    ''' Arguments is joined inside Invoke, before the process starts.
    ''' </summary>
    Private Iterator Function ArgumentList(engine As EngineContext) As IEnumerable(Of String)
        If Params IsNot Nothing Then
            For Each p In Params
                If p.Name.Contains(" ") Then
                    Throw New SydadexException(Language.Literals.ParameterNameWithSpacesExceptionMessage)
                Else
                    Dim value = p.Expression.Evaluate(engine)
                    ' A Nothing or non-string value yields a bare "/name" switch and drops the
                    ' value, so Boolean False still emits the switch. String values containing a
                    ' space go through EntrecomillaDoble.
                    If TypeOf value Is String Then
                        Dim s = value.ToString()
                        If s.Contains(" ") Then
                            s = s.EntrecomillaDoble
                        End If
                        Yield String.Format("/{0}:{1}", p.Name, s)
                    Else
                        Yield String.Format("/{0}", p.Name)
                    End If
                End If
            Next
        End If
    End Function

End Class
