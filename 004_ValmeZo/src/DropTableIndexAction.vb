Imports Sydadex.Sql

''' <summary>
''' Drops one index from a table: DropSentence builds an ALTER TABLE … DROP INDEX statement from the
''' stored table and index, Invoke executes it through the engine context, and ToString returns the
''' same text.
''' </summary>
Public Class DropTableIndexAction : Inherits EngineAction

    Private ReadOnly Table As IIdentifier
    Private ReadOnly Index As TableIndex

    Sub New(ByVal table As IIdentifier, ByVal index As TableIndex)
        Me.Table = table
        Me.Index = index
    End Sub

    Function DropSentence() As String
        ' Uses Index.Name, whereas DropTableConstraintAction built from an index uses
        ' ConstraintName.
        Return $"ALTER TABLE {Me.Table.FullName} DROP INDEX {Me.Index.Name.EncorchetaSiToca}"
    End Function

    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, logger As SydadexLogger)
        ' The statement is rebuilt on each call, so it always matches what ToString shows.
        jobEngine.Execute(Me.DropSentence)
    End Sub

    Public Overrides Function ToString() As String
        Return Me.DropSentence
    End Function

End Class
