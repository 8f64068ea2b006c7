Imports System.IO
Imports ValmeZo
Imports Xunit

Public Class FileExtensionTests

    <Fact>
    Public Sub FileExtension_TakesTheNarrowestKindThatListsTheExtension()
        ' A site's layout (.liquid) and an image's second extensions are listed only in the patterns.
        Assert.Equal(FileExtensions.LiquidFile, New FileInfo("page.liquid").FileExtension)
        ' The extension is matched without regard to case, so .JPG is the jpeg kind.
        Assert.Equal(FileExtensions.jpeg, New FileInfo("photo.JPG").FileExtension)
        Assert.Equal(FileExtensions.job, New FileInfo("daily.job").FileExtension)
        ' An extension listed by no kind gives Unknown.
        Assert.Equal(FileExtensions.Unknown, New FileInfo("notes.xyz").FileExtension)
    End Sub

    <Fact>
    Public Sub CopyOrMoveOntoItsOwnPath_KeepsTheFile()
        Dim file As New FileInfo(Path.Combine(Path.GetTempPath(), "valmezo-" & Guid.NewGuid.ToString("N") & ".txt"))
        IO.File.WriteAllText(file.FullName, "data")
        Try
            ' Copying and then moving the file onto its own path must leave it in place with its
            ' content.
            file.CopyToFile(New FileInfo(file.FullName))
            file.MoveToFile(New FileInfo(file.FullName))

            Assert.Equal("data", IO.File.ReadAllText(file.FullName))
        Finally
            ' Deleted in Finally so the temporary file goes even when an assertion fails.
            file.Delete()
        End Try
    End Sub

End Class
