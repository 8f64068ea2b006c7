' Engine action that packs one source file into a new zip archive, replacing any existing archive.
Imports ValmeZo
Imports Sydadex.Sql
Public Class ZipToAction
    Inherits EngineAction

    Public Property Source As System.IO.FileInfo
    Public Property Target As System.IO.FileInfo

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        logger.WriteLine(String.Format(Language.Literals.CompressingParameter, Source.Name))
        Source.VerifyExistence
        ' The zip extension is checked before anything is deleted.
        If Not Target.IsZip Then Throw New SydadexException(Language.Literals.TheFileMustHaveZipExtension)
        Target.DeleteIfExists
        ' Creates the parent directory so the archive can be written to a path that does not exist
        ' yet.
        Target.Directory.CreateIfNotExists
        Target.CreateZipArchive({Source})
    End Sub

End Class
