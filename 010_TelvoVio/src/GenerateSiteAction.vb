' Script action that builds a site's static output from a site folder. An output folder is
' optional and defaults to the one the site settings name.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

<SDL("GENERATE SITE")>
<CategoryAttribute("Web")>
Public Class GenerateSiteAction
    Inherits EngineAction

    Public Property SiteDirectory As DirectoryInfo
    Public Property OutputDirectory As DirectoryInfo

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        ' The site folder must exist before SydadexSite reads or writes its settings file there.
        If Not SiteDirectory.Exists Then Throw New FileNotFoundException(SiteDirectory.FullName)
        Dim site = New SydadexSite(SiteDirectory)
        ' A missing OutputDirectory is filled in from the site and kept on the action, so the log
        ' line below reports the folder actually used.
        If OutputDirectory Is Nothing Then
            OutputDirectory = site.Destination
        End If
        WebsiteBuilder.BuildWebsite(site, OutputDirectory, engine)
        logger.WriteLine("Site generado:" + OutputDirectory.FullName)
    End Sub

End Class
