' Runs the SQL text through the catalog's data source and stores the DataTable as Result. The
' description passed to the constructor is used only by ToString.
Imports Sydadex.Sql

Public Class GetSelectDataAction
    Inherits EngineAction(Of DataTable)

    Private ReadOnly Catalog As ICommonCatalog
    Private ReadOnly Description As String

    Sub New(catalog As ICommonCatalog, sydadexSql As String, Optional descriptino As String = "SELECT DATA")
        Me.Catalog = catalog
        Me.SydadexSQL = sydadexSql
        Me.Description = descriptino
    End Sub

    Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
        ' The constructor stores the text in SydadexSQL, while this line reads SQL from the base
        ' class.
        Me.Result = Me.Catalog.DataSource.ExecuteSelect(SQL)
    End Sub

    Public Overrides Function ToString() As String
        Return Description
    End Function
End Class
