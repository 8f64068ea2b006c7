' Describes a Database subclass by finding the entity types bound to it through TableNameAttribute
' and the properties that link those entities to each other. Instances come from converting a
' Type, which caches one per type in a shared ConcurrentDictionary.
Imports System.Collections.Concurrent
Imports System.Xml.Serialization
Imports ValmeZo
Imports Sydadex.Sql

Public Class DatabaseType
    Private ReadOnly dbType As Type

    Public ReadOnly Property EntitiesTypes As IEnumerable(Of Type)

    Public ReadOnly Property Relations As IEnumerable(Of Relation)

    Public ReadOnly Property DeployHash As String
        Get
            ' Each entity type's create-or-alter script is joined in name order and hashed with
            ' MD5, so the hash changes whenever any table definition changes.
            Return Me.EntitiesTypes.Select(AddressOf DB.CreateOrAlterTableOf) _
                                   .JoinSpacedLines() _
                                   .MD5
        End Get
    End Property

    Public Sub New(type As Type)
        Me.dbType = type
        If Not dbType.Inherits(Of Database) Then Throw New NotExpectedException(Language.Literals.ThisTypeNotInheritDatabase)
        ' Name ordering keeps DeployHash stable. Types with no concrete type are dropped.
        Me._EntitiesTypes = CType(GetType(TableNameAttribute).TypesWithAttribute.
            Where(Function(entityType) entityType.GetAttribute(Of TableNameAttribute).DatabaseType Is Me.dbType).
            OrderBy(Function(entityType) entityType.Name), IEnumerable(Of Type)).
            Select(Function(entityType) Sydadex.Sql.ExtensionesDeType.ConcreteType(entityType)).
            SkipNulls.
            ToList
        ' Deferred query, re-evaluated on each enumeration. It keeps only properties whose type is
        ' an entity type.
        Me._Relations = Me.EntitiesTypes.SelectMany(Function(e) DB.EntityTypeOf(e).GetAllProperties).
                                            Select(Function(p) CType(p, Relation)).
                                            Where(Function(p) p.PropertyType.IsEntityType)
    End Sub

    Private Shared ReadOnly Dic As New ConcurrentDictionary(Of Type, DatabaseType)

    Public Shared Widening Operator CType(t As Type) As DatabaseType
        ' On concurrent first access the factory may run more than once, but only one instance is
        ' stored and returned.
        Return Dic.GetOrAdd(t, Function() New DatabaseType(t))
    End Operator

End Class
