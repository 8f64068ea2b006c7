' Builds an Excel workbook through Office interop, with one worksheet per query in Content, each
' filled from ExecuteQueryAction's result. It then saves the workbook, keeps the file's bytes as
' Result and deletes the file. Generate, GenerateFile and Stream all obtain those bytes through
' Get.
Imports ValmeZo
Imports Sydadex.Sql
Imports System.IO
Imports Microsoft.Office.Interop.Excel

<SDL("EXCEL"), Category("Bulk")>
Public Class ExcelAction
    Inherits EngineAction(Of Byte())
    Implements IActionAttachment
    Implements IBackableAction

    Public Property BackupEnabled As Boolean = True Implements IBackableAction.BackupEnabled
    Public Property Name As String
    Public Property Content As IEnumerable(Of ISydadexConsulta)

    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
        If Content Is Nothing Then Throw New SydadexException(Language.Literals.ExcelContentNotDefined)

        Dim app As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application()
        Dim libro As Workbook = app.CreateNewWorkBook

        logger.WriteLine(Language.Literals.GeneratingExcelEllipsis)

        ' The loop expects Content.Count sheets, indexed from 1, so query i lands on sheet i + 1;
        ' three queries mean two added sheets and indexes 1 to 3.
        libro.AddSheets(Content.Count - 1)
        For i = 0 To Content.Count - 1
            Dim query = Content.ElementAt(i)
            Dim hoja As Worksheet = libro.Sheets(i + 1)
            If Not query.Name.IsNullOrEmpty Then hoja.Name = query.Name
            Dim datatable = ExecuteQueryAction.Execute(query, jobEngine, Nothing)
            Dim res = hoja.ImportDataTable(libro, datatable)
            logger.WriteLine(res.Message)
        Next

        Dim file = app.SaveWorkbookAndClose(libro)

        ' The bytes are read into memory before the saved file is deleted, so Result stays valid.
        Me.Result = My.Computer.FileSystem.ReadAllBytes(file.FullName)

        logger.WriteLine(Language.Literals.ExcelGeneratedCorrectly)

        file.Delete()
    End Sub

    Public Function Generate(jobEngine As EngineContext) As Byte()
        Return Me.Get(jobEngine)
    End Function

    Public Function GenerateFile(jobEngine As EngineContext) As FileInfo
        ' The returned temporary file is left for the caller to use and delete.
        Dim file = TempDirectory.GetTempFile(FileExtensions.xlsx)
        Dim bytes = Me.Get(jobEngine)
        file.WriteBytes(bytes)
        Return file
    End Function

    Public Function Stream(jobEngine As EngineContext) As Stream Implements IActionAttachment.Stream
        Return New MemoryStream(Me.Generate(jobEngine))
    End Function
End Class
