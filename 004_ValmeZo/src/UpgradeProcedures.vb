Imports Sydadex.Sql

Public MustInherit Class UpgradeProcedures
    Implements IStatic

    Shared Sub Upgrade()
        CreateDemoRegisteredServerIfNeeded()
    End Sub

    Private Shared Sub CreateDemoRegisteredServerIfNeeded()
        ' Adds the demo server only when no servers are configured and a demo server exists, so an
        ' existing list is never touched.
        If Config.Common.Servers.IsNullOrEmpty Then
            Dim r = RegisteredServer.DemoServer
            If r IsNot Nothing Then
                Config.Common.Servers = {r}
                Config.Common.Save()
            End If
        End If
    End Sub

    Private Shared Sub MakeObsolete(file As IO.FileInfo)
        If Not file.Exists Then Return
        ' Renames instead of deleting, appending ".borrame" to the full name; missing files are
        ' ignored.
        file.RenameFile(file.Name & ".borrame")
    End Sub

End Class
