' Removes one column from a table with ALTER TABLE DROP COLUMN run through the engine, and
' ToString shows the same statement. The table's FullName is inserted as given, while the column
' name goes through EncorchetaSiToca.
Imports Sydadex.Sql

Public Class DropTableColumnAction : Inherits EngineAction

    Private ReadOnly ColumnName As String
    Private ReadOnly Table As IIdentifier


    Sub New(ByVal table As IIdentifier, ByVal columnName As String)
        Me.Table = table
        Me.ColumnName = columnName
    End Sub

    Function DropSentence() As String
        ' ALTER TABLE table DROP COLUMN column
        Return $"ALTER TABLE {Me.Table.FullName} DROP COLUMN {Me.ColumnName.EncorchetaSiToca}"
    End Function

    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)
        jobEngine.Execute(Me.DropSentence)
    End Sub

    Public Overrides Function ToString() As String
        Return Me.DropSentence
    End Function

End Class
