Imports System.IO
Imports ValmeZo
Imports Xunit

Public Class FileAndGitTests

    <Fact>
    Public Sub ZipTo_RefusesATargetThatIsNoZipAndKeepsThatFile()
        Dim source = New FileInfo(Path.GetTempFileName())
        Dim target = New FileInfo(Path.GetTempFileName())
        Try
            ' The target holds plain text rather than a zip, so the action must throw and leave
            ' that text unchanged.
            File.WriteAllText(target.FullName, "keep me")

            Assert.ThrowsAny(Of Exception)(Sub() Call New EngineContext().Execute(New TelvoVio.ZipToAction With {.Source = source, .Target = target}))

            Assert.Equal("keep me", File.ReadAllText(target.FullName))
        Finally
            source.Delete()
            target.Delete()
        End Try
    End Sub

    <Fact>
    Public Sub GitHunk_NumbersOldLinesFromTheOldFileStart()
        ' The header @@ -10,2 +20,2 @@ starts old lines at 10 and new lines at 20. The context
        ' line gets 10 and 20, the removed line gets old 11, and the added line gets new 21.
        Dim hunk As New TelvoVio.GitHunk("@@ -10,2 +20,2 @@" & vbLf & " same" & vbLf & "-old" & vbLf & "+new")
        Dim lines = hunk.Lines.ToList

        Assert.Equal({10, 20}, {lines(0).OriginalLineNumber.Value, lines(0).ResultLineNumber.Value})
        Assert.Equal(11, lines(1).OriginalLineNumber.Value)
        Assert.Equal(21, lines(2).ResultLineNumber.Value)
    End Sub

End Class
