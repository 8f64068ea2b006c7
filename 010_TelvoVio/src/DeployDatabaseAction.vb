' Deploys a database schema by building one DeployEntityAction per enumeration type and then one
' per entity type, ordered so each entity follows the types its properties refer to, then calling
' the database type's initialization method, if there is one, after the sub-actions run.
Imports ValmeZo
Imports Sydadex.Sql
Imports System.Reflection

Public Class DeployDatabaseAction
    Inherits EngineAction

    Private ReadOnly Database As Database

    Public Sub New(db As Database)
        Me.Database = db
    End Sub

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        SubActions.Execute(engine)
        Dim initMethod = InitializationMethod(Database.GetType)
        If initMethod Is Nothing Then Exit Sub
        initMethod.InvokeStatic(Database)
    End Sub

    Public ReadOnly Property EnumerationTypes As IEnumerable(Of Type)
        Get
            ' ToList forces OrderedTypes to run fully, so a reference cycle throws here; property
            ' types that are enum entities are then sorted by name and de-duplicated.
            Return OrderedTypes _
                    .SelectMany(Function(t) DB.EntityTypeOf(t).GetProperties) _
                    .ToList _
                    .Where(Function(prop) prop.PropertyType.IsEnumEntityType) _
                    .Select(Function(prop) prop.PropertyType) _
                    .OrderBy(Function(PropertyType) PropertyType.Name) _
                    .Distinct
        End Get
    End Property

    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        ' Enumeration types come first so that later entities that refer to them find their tables
        ' already deployed.
        For Each type In Me.EnumerationTypes
            Yield New DeployEntityAction(Database, type)
        Next
        For Each type In OrderedTypes
            Yield New DeployEntityAction(Database, type)
        Next
    End Function


    Public ReadOnly Iterator Property OrderedTypes As IEnumerable(Of Type)
        Get
            Dim dbtype = CType(Database.GetType, DatabaseType)

            Dim types = dbtype.EntitiesTypes.ToList
            Do While types.Count <> 0
                ' Takes the alphabetically first remaining type that has no property typed as
                ' another remaining type; if A has a B property and B has none, B is yielded and
                ' removed, and then A qualifies.
                Dim t = types _
                        .Where(Function(ty)
                                   Return DB.EntityTypeOf(ty).
                                          GetProperties.
                                          Where(Function(p) types.Contains(p.PropertyType)).
                                          Count = 0
                               End Function) _
                        .OrderBy(Function(ty) ty.Name) _
                        .FirstOrDefault

                If t Is Nothing Then Throw New SydadexException(Language.Literals.TablesStructuresNotSupported)

                Yield t
                types.Remove(t)
            Loop

        End Get
    End Property

End Class
