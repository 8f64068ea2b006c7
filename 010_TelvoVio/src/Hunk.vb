' Turns git diff text into line records that carry an added, deleted or unchanged status and their
' line numbers in the old and new file. SplitHunks cuts a patch at each @@ header. The GitHunk
' text constructor parses each piece, reading start numbers from the header and advancing an
' old-file counter and a new-file counter per line. For whole files that are new or removed, the
' content constructor marks every line with one status and numbers the lines from 1.
Imports System.Text.RegularExpressions
Imports ValmeZo
Imports LibGit2Sharp
Imports Sydadex.Sql

''' <summary>
''' A line exposes OriginalLineNumber only when it exists in the old file and ResultLineNumber only
''' when it exists in the new file; the other stays Nothing.
''' </summary>
Public Class GitHunkLine
    ReadOnly Property Text As String
    ReadOnly Property OriginalLineNumber As Integer?
    ReadOnly Property ResultLineNumber As Integer?
    ReadOnly Property Status As GitLineStatus

    Public Sub New(text As String, originalLineNumber As Integer, resultLineNumber As Integer)
        Me.Text = text

        ' The diff marker decides the status: "+x" becomes Added with text "x", while a leading
        ' space or an empty string falls to Normal and keeps its text unchanged.
        Select Case Me.Text.FirstOrDefault
            Case "+"c
                Me.Status = GitLineStatus.Added
                Me.ResultLineNumber = resultLineNumber
            Case "-"c
                Me.Status = GitLineStatus.Deleted
                Me.OriginalLineNumber = originalLineNumber
            Case Else
                Me.Status = GitLineStatus.Normal
                Me.OriginalLineNumber = originalLineNumber
                Me.ResultLineNumber = resultLineNumber
        End Select
        If Me.Status <> GitLineStatus.Normal Then
            Me.Text = Me.Text.Substring(1)
        End If
    End Sub

    ''' <summary>
    ''' Used for whole-file hunks: Added lines get a result number, and any other status gets an
    ''' original number.
    ''' </summary>
    Public Sub New(text As String, linenumber As Integer, status As GitLineStatus)
        Me.Text = text
        Me.Status = status
        If status = GitLineStatus.Added Then
            Me.ResultLineNumber = linenumber
        Else
            Me.OriginalLineNumber = linenumber
        End If
    End Sub
End Class

Public Class GitHunk
    ReadOnly Property Lines As IEnumerable(Of GitHunkLine)

    ''' <summary>
    ''' Expects the first line to be a header such as "@@ -10,3 +12,4 @@", followed by the hunk's
    ''' lines.
    ''' </summary>
    Public Sub New(text As String)
        Dim textLines = text.Lineas

        Dim firstLine As String = textLines.First
        Dim resultLineNumber As Integer = 0
        Dim originalLineNumber As Integer = 0

        Try
            ' For "+12,4 @@" the first space-separated token "12,4" fails to parse, so the catch
            ' re-splits on the comma to get 12; a header without a count, such as "+12 @@", parses
            ' directly.
            resultLineNumber = Integer.Parse(firstLine.Split("+").ElementAt(1).Trim.Split(" ").First)
        Catch ex As Exception
            resultLineNumber = Integer.Parse(firstLine.Split("+").ElementAt(1).Trim.Split(",").First)
        End Try
        ' A zero start, as in "+0,0" when that side of the diff is empty, is raised to 1.
        If resultLineNumber = 0 Then resultLineNumber = 1
        ' The original line number starts at the old-file start from the header.
        originalLineNumber = Integer.Parse(firstLine.Split("-"c)(1).Trim.Split(" "c).First.Split(","c).First)
        If originalLineNumber = 0 Then originalLineNumber = 1

        Dim currLines As New List(Of GitHunkLine)
        ' Deleted lines advance only the old counter, Added lines only the new one, and context
        ' lines both. With starts 10 and 12, a context, a deleted and an added line get (old 10,
        ' new 12), (old 11) and (new 13).
        For Each line As String In textLines.Skip(1)
            Dim hunkLine As New GitHunkLine(line, originalLineNumber, resultLineNumber)

            If hunkLine.Status = GitLineStatus.Deleted Then
                originalLineNumber += 1
            ElseIf hunkLine.Status = GitLineStatus.Added Then
                resultLineNumber += 1
            Else
                originalLineNumber += 1
                resultLineNumber += 1
            End If

            currLines.Add(hunkLine)
        Next
        Me.Lines = currLines
    End Sub

    Public Sub New(content As String, status As FileStatus)
        Dim hunkLines As New List(Of GitHunkLine)

        Dim linestatus As GitLineStatus
        ' Only NewInWorkdir yields Added lines; every other status is treated as a deletion.
        If status = FileStatus.NewInWorkdir Then
            linestatus = GitLineStatus.Added
        Else
            linestatus = GitLineStatus.Deleted
        End If

        For Each line As String In content.Lineas
            ' Taking Count before the Add gives 1-based line numbers.
            hunkLines.Add(New GitHunkLine(line, hunkLines.Count + 1, linestatus))
        Next

        Me.Lines = hunkLines
    End Sub

    Public Shared Function GenerateHunks(patch As PatchEntryChanges) As IEnumerable(Of GitHunk)
        ' Select is deferred, so the hunks are parsed again each time the result is enumerated.
        Return SplitHunks(patch.Patch).Select(Function(hunk) New GitHunk(hunk))
    End Function

    Public Shared Function GenerateHunks(fileContent As String, status As FileStatus) As IEnumerable(Of GitHunk)
        Return {New GitHunk(fileContent, status)}
    End Function

    ''' <summary>
    ''' Each hunk runs from its header to just before the next header, or to the end for the last
    ''' one. Text ahead of the first header is dropped, and CR and LF characters at both ends are
    ''' trimmed.
    ''' </summary>
    Friend Shared Iterator Function SplitHunks(filechanges As String) As IEnumerable(Of String)
        ' The pattern matches only the @@ marker with digits, commas, signs and whitespace, not
        ' any section text that follows it.
        Dim Matches As MatchCollection = Regex.Matches(filechanges, "@@ [\s0-9,+-]* @@")

        For I = 0 To Matches.Count - 1
            Dim startpos = Matches(I).Index
            Dim hunk As String = Nothing
            If I < Matches.Count - 1 Then
                hunk = filechanges.Substring(startpos, Matches(I + 1).Index - startpos)
            Else
                hunk = filechanges.Substring(startpos)
            End If

            Yield hunk.Trim(vbCr, vbLf)
        Next
    End Function

End Class
