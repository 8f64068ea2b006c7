' Drops a named constraint from a table with ALTER TABLE DROP CONSTRAINT run through the engine.
' The three constructors accept a foreign key, an index or a table constraint and keep only its
' name, so the action holds no reference to the source object.
Imports Sydadex.Sql

Public Class DropTableConstraintAction : Inherits EngineAction

    Private ReadOnly Table As IIdentifier
    Private ReadOnly ConstraintName As String

    Sub New(ByVal table As IIdentifier, ByVal foreignKey As ForeignKey)
        Me.Table = table
        Me.ConstraintName = foreignKey.Name
    End Sub

    Sub New(ByVal table As IIdentifier, ByVal index As TableIndex)
        Me.Table = table
        ' For an index the name comes from ConstraintName, not Name.
        Me.ConstraintName = index.ConstraintName
    End Sub

    Sub New(ByVal table As IIdentifier, ByVal constraint As TableConstraint)
        Me.Table = table
        Me.ConstraintName = constraint.Name
    End Sub


    Function DropSentence() As String
        Return $"ALTER TABLE {Me.Table.FullName} DROP CONSTRAINT {Me.ConstraintName.EncorchetaSiToca}"
    End Function

    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, logger As SydadexLogger)
        jobEngine.Execute(Me.DropSentence)
    End Sub

    Public Overrides Function ToString() As String
        Return Me.DropSentence
    End Function


End Class
