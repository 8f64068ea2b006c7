' Deploys one entity type's table by running its create-or-alter statement through the Database
' object. An enumeration type then gets its table rows initialized; any other type gets its
' foreign keys added and its static initialization method invoked.
Imports Sydadex.Sql

Public Class DeployEntityAction : Inherits EngineAction

    Private ReadOnly Database As Database
    Private ReadOnly Type As Type

    Public Sub New(ByVal dbase As Database, ByVal entityType As Type)
        Me.Database = dbase
        Me.Type = entityType
    End Sub

    ''' <exclude />
    Protected Overrides Sub Invoke(ByVal engine As EngineContext, logger As SydadexLogger)
        Dim ddl = Me.Type.CreateOrAlterTableOf
        Me.Database.ExecuteNonQuery(ddl, Nothing)
        If Me.Type.IsEnumEntityType Then
            ddl = Me.Type.InitializeEnumerationTableOf
            Me.Database.ExecuteNonQuery(ddl, Nothing)
        Else
            ' Adds one foreign key statement for each relation of the concrete type, after the
            ' table statement has run.
            For Each fk In Me.Type.ConcreteType.EntityTypeOf.Relations
                Me.Database.ExecuteNonQuery(fk.AddForeignKeySentence, Nothing)
            Next
            Dim method = Me.Type.InitializationMethod()
            ' A type without an initialization method stops here.
            If method Is Nothing Then Return
            method.InvokeStatic(Me.Database)
        End If
    End Sub

    Public Overrides Function ToString() As String
        Return String.Format(Language.Literals.DeployTableParameter, Me.Type.TableNameOf.EntrecomillaDoble)
    End Function


End Class
