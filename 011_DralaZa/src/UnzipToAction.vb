' Engine action that extracts a zip file. It extracts a single file when Target is a FileInfo and
' unpacks the whole archive otherwise.
Imports ValmeZo
Imports Sydadex.Sql
Public Class UnzipToAction
    Inherits EngineAction

    Public Property Source As System.IO.FileInfo
    Public Property Target As System.IO.FileSystemInfo

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        logger.WriteLine(Language.Literals.Decompressing)
        Source.VerifyExistence
        If Not Source.IsZip Then Throw New SydadexException(Language.Literals.TheFileMustHaveZipExtension)
        If Target Is Nothing Then Throw New SydadexException(Language.Literals.ItIsNeededSpecifyWhereUnzip)
        ' Any Target that is not a FileInfo is treated as a DirectoryInfo.
        If TypeOf Target Is System.IO.FileInfo Then
            Dim f As IO.FileInfo = Target
            ' Deleting first means an existing file is replaced rather than written over in place.
            f.DeleteIfExists()
            f.ExtractFromZip(Source)
        Else
            Dim d As IO.DirectoryInfo = Target
            Source.UnzipInto(d)
        End If
    End Sub

End Class
