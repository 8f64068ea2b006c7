Imports Sydadex.Sql

Public MustInherit Class UpdatesBucket
    Implements IStatic
    ''' <summary>
    ''' File name of the releases list inside each product's updates folder.
    ''' </summary>
    Public Const ReleasesName = "RELEASES"
    Public Shared ReadOnly Uri As New Uri("http://downloads.example/")

    Public Shared Function Releases(p As SydadexProducts, arch As Architectures) As IEnumerable(Of UpdateRelease)
        Dim releasesUri = ReleasesUrl(p, arch)
        Return releasesUri _
            .DownloadString(0).Lineas.Select(Function(line) New UpdateRelease(releasesUri, line, arch))
    End Function
    Public Shared Function UpdatesLocation(p As SydadexProducts, arch As Architectures) As Uri
        Dim url = p.ProductAssemblyName
        ' For 32-bit builds "32" is appended to the assembly name, e.g. Foo gives updates/Foo32/.
        If arch = Architectures.x32 Then url &= 32
        Return Uri.CombineUrl($"updates/{url}/")
    End Function
    Public Shared Function ReleasesUrl(p As SydadexProducts, arch As Architectures) As Uri
        Return UpdatesLocation(p, arch).CombineUrl(ReleasesName)
    End Function

End Class
