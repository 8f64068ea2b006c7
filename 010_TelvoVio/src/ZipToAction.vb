' Compresses the single Source file into a zip at Target. The source must exist and the target
' must have a zip extension. Any existing archive is deleted and its folder created, so each run
' replaces the archive.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

Public Class ZipToAction
    Inherits EngineAction

    Public Property Source As FileInfo

    Public Property Target As FileInfo

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        logger.WriteLine(String.Format(Language.Literals.CompressingParameter, Me.Source.Name))

        Me.Source.VerifyExistence()

        If Not Me.Target.IsZip Then
            Throw New SydadexException(Language.Literals.TheFileMustHaveZipExtension)
        End If

        Me.Target.DeleteIfExists()
        Me.Target.Directory.CreateIfNotExists()

        ExtensionesDeFileInfo.CreateZipArchive(Me.Target, {Me.Source})
    End Sub
End Class
