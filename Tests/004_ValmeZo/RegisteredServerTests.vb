Imports System.IO
Imports Sydadex.Sql
Imports ValmeZo
Imports Xunit

Public Class RegisteredServerTests

    <Fact>
    Public Sub FolderServer_ListsTheReportsOfItsSubfoldersAndCanBeWritten()
        Dim root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "valmezo-" & Guid.NewGuid.ToString("N")))
        Try
            File.WriteAllText(Path.Combine(root.CreateSubdirectory("Sales").FullName, "Top.rep"), String.Empty)
            Dim server As New RegisteredServer With {.Name = "Local", .DirectoryLocation = root.ToLocation}

            server.RefreshCatalogsAndReports()

            Assert.Equal("Sales/Top.rep", Assert.Single(server.Reports.AllReports).FullPath)
            ' The configuration keeps its servers in SDL; an item's Parent, which points back at its folder, is left out.
            Assert.Contains("Top.rep", CoreModule.SydadexSerialize(server))
        Finally
            root.Delete(True)
        End Try
    End Sub

End Class
