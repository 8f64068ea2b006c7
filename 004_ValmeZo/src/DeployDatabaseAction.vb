' Deploys every entity table of a database. It creates one entity deploy action per enumeration
' type, then one per entity type in dependency order, and afterwards calls the database's static
' initialization method if there is one. OrderedTypes sorts the entity types so that each type
' follows the types its properties reference.
Imports System.Reflection
Imports Sydadex.Sql


Public Class DeployDatabaseAction : Inherits EngineAction

    Private ReadOnly Database As Database

    Public Sub New(ByVal db As Database)
        Me.Database = db
    End Sub

    ''' <exclude />
    Protected Overrides Sub Invoke(ByVal engine As EngineContext, ByVal logger As SydadexLogger)
        ' Sub-actions run first. The initialization method, when found, is invoked only after them
        ' and receives the database.
        SubActions.Execute(engine)
        Dim method = Me.Database.GetType.InitializationMethod()
        If method Is Nothing Then Return
        method.InvokeStatic(Me.Database)
    End Sub


    Public ReadOnly Property EnumerationTypes As IEnumerable(Of Type)
        Get
            ' Collects the enum-entity property types of all ordered entities, sorted by name, and
            ' Distinct drops the repeats when several entities share one.
            Return Me.OrderedTypes.SelectMany(Of PropertyInfo)(Function(t) t.EntityTypeOf.GetProperties).ToList.Where(Function(prop) prop.PropertyType.IsEnumEntityType()).Select(Function(prop) prop.PropertyType).OrderBy(Function(PropertyType) PropertyType.Name).Distinct
        End Get
    End Property

    Protected Overrides Iterator Function CreateActions() As IEnumerable(Of EngineAction)
        For Each t In EnumerationTypes
            Yield New DeployEntityAction(Me.Database, t)
        Next
        For Each t In Me.OrderedTypes
            Yield New DeployEntityAction(Me.Database, t)
        Next

    End Function


    Public ReadOnly Iterator Property OrderedTypes As IEnumerable(Of Type)
        Get
            Dim source As New List(Of Type)(CType(Me.Database.GetType, DatabaseType).EntitiesTypes)
            ' Each pass yields the alphabetically first remaining type whose properties reference
            ' no remaining type: if A has a B property and B has none, B comes first, then A. A
            ' cycle or a self-reference leaves no candidate and throws.
            Do While source.Count > 0

                Dim prop = source.Where(Function(t) t.EntityTypeOf.GetProperties.Where(Function(p) source.Contains(p.PropertyType)).Count = 0).OrderBy(Function(t) t.Name).FirstOrDefault
                If prop Is Nothing Then Throw New SydadexException(Language.Literals.TablesStructuresNotSupported)
                Yield prop
                source.Remove(prop)
            Loop
        End Get
    End Property
End Class
