' Extracts a zip archive. It first checks that the source exists and has a zip extension and that
' a target is set. A FileInfo target is deleted if present and then extracted from the archive.
' Any other target is cast to DirectoryInfo, and the whole archive is unpacked into it.
Imports ValmeZo
Imports Sydadex.Sql
Imports System.IO

Public Class UnzipToAction
    Inherits EngineAction

    Public Property Source As FileInfo

    Public Property Target As FileSystemInfo

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        logger.WriteLine(Language.Literals.Decompressing)

        Me.Source.VerifyExistence()

        If Not Me.Source.IsZip Then
            Throw New SydadexException(Language.Literals.TheFileMustHaveZipExtension)
        End If

        If Me.Target Is Nothing Then
            Throw New SydadexException(Language.Literals.ItIsNeededSpecifyWhereUnzip)
        End If

        If TypeOf Me.Target Is FileInfo Then
            Dim file = CType(Me.Target, FileInfo)

            ' The existing file is removed first, so the extraction replaces it.
            file.DeleteIfExists()
            ExtensionesDeFileInfo.ExtractFromZip(file, Me.Source)
        Else
            Dim root = CType(Me.Target, DirectoryInfo)

            Me.Source.UnzipInto(root)
        End If
    End Sub
End Class
