Imports System.IO
Imports ValmeZo
Imports Xunit

Public Class FileExtensionTests

    <Fact>
    Public Sub FileExtension_TakesTheNarrowestKindThatListsTheExtension()
        ' A site's layout (.liquid) and an image's second extensions are listed only in the patterns.
        Assert.Equal(FileExtensions.LiquidFile, New FileInfo("page.liquid").FileExtension)
        Assert.Equal(FileExtensions.jpeg, New FileInfo("photo.JPG").FileExtension)
        Assert.Equal(FileExtensions.job, New FileInfo("daily.job").FileExtension)
        Assert.Equal(FileExtensions.Unknown, New FileInfo("notes.xyz").FileExtension)
    End Sub

End Class
