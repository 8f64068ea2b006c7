' Creates or alters the table for one entity type. Enumeration types then get their table
' initialized and stop there, while other types get a foreign key for each relation and run their
' initialization method last, if they have one.
Imports ValmeZo
Imports Sydadex.Sql

Public Class DeployEntityAction
    Inherits EngineAction

    Private ReadOnly Database As Database
    Private ReadOnly Type As Type

    Public Sub New(dbase As Database, entityType As Type)
        Me.Database = dbase
        Me.Type = entityType
    End Sub

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        Dim sentence = DB.CreateOrAlterTableOf(Type)
        Database.ExecuteNonQuery(sentence, Nothing)

        If Type.IsEnumEntityType Then
            sentence = DB.InitializeEnumerationTableOf(Type)
            Database.ExecuteNonQuery(sentence, Nothing)
            Exit Sub
        End If

        ' Foreign keys are added only after the table itself exists, and they come from the
        ' concrete entity type's relations.
        Dim etype As EntityType = ConcreteType(Type)

        For Each relation In etype.Relations
            Database.ExecuteNonQuery(relation.AddForeignKeySentence, Nothing)
        Next

        Dim initMethod = InitializationMethod(Type)
        If initMethod Is Nothing Then Exit Sub
        initMethod.InvokeStatic(Database)
    End Sub

End Class
