' Writes a spreadsheet to the given file location.
Imports Sydadex.Sql

Public Interface IExcelCreation
    Sub CreateSpreadsheet(route As IFileLocation)
End Interface
