' Keeps an in-memory set of entities for one database and runs Sydadex SQL against its Connection,
' logging each statement in ExecutedSentences before it is sent. Reads go from GetEntities or
' RowsCount through DB to build the SQL, then through ExecuteQuery. GetEntitiesOf turns rows into
' entities and keeps one instance per primary key in DicEntities. CreateEntityOf makes new
' entities and AddEntity registers them as Added, so PendingChanges and AcceptChanges can find
' them. Deploy passes the whole database to DeployDatabaseAction.
Imports ValmeZo
Imports Sydadex.Sql

Public MustInherit Class Database

    Public Property Connection As IDataSource

    Public Property Dialect As SqlDialect

    Public ReadOnly Property Entities As New List(Of Entity)

    ''' <summary>
    ''' Identity map: the key is the filter string built from a row's primary-key columns, and the
    ''' value is the entity already loaded for it.
    ''' </summary>
    Public ReadOnly Property DicEntities As New Dictionary(Of String, Entity)

    ''' <summary>
    ''' Statements are appended before they are executed, so a statement that fails is still logged.
    ''' </summary>
    Public ReadOnly ExecutedSentences As New StringList

    Public Sub ExecuteNonQuery(sydadexSql As String, Optional engine As EngineContext = Nothing)
        ' A missing context is replaced with a fresh EngineContext, so the connection always
        ' receives one.
        engine = engine.IfIsNull(New EngineContext)
        ExecutedSentences.Add(sydadexSql)
        Me.Connection.ExecuteNonQuerySydadexSql(sydadexSql, engine)
    End Sub

    Public Function ExecuteNonQueryAndRetriveIdentity(sydadexSql As String, Optional engine As EngineContext = Nothing) As Long
        engine = engine.IfIsNull(New EngineContext)
        ExecutedSentences.Add(sydadexSql)
        Return Me.Connection.ExecuteNonQueryAndRetriveIdentity(sydadexSql, engine)
    End Function

    Public Function ExecuteQuery(sydadexSql As String) As DataTable
        ExecutedSentences.Add(sydadexSql)
        Try
            Return Me.Connection.ExecuteSydadexSqlSelect(sydadexSql, Me.Dialect)
        Catch ex As Exception
            ' Any failure surfaces as SydadexException, with the original as the inner exception.
            Throw New SydadexException(Language.Literals.UnexpectedErrorOccurredWhileExecutingQuery, ex)
        End Try
    End Function

    Public Function GetEntities(Of T As IEntity)(Optional filter As Object = Nothing) As IEnumerable(Of T)
        Return Me.GetEntitiesOf(GetType(T), filter).Cast(Of T)
    End Function

    Public Function RowsCount(Of T As IEntity)(Optional filter As Object = Nothing) As Integer
        Return Me.RowsCountOf(GetType(T), filter)
    End Function

    Public Function RowsCountOf(entityType As Type, Optional filter As Object = Nothing) As Integer
        Dim sydadexSql = DB.SelectCountOf(entityType, filter)
        Return ExecuteQuery(sydadexSql).FirstCellOrDefault()
    End Function

    Public Function CreateEntity(Of T As IEntity)(Optional parent As Entity = Nothing) As T
        Return Me.CreateEntityOf(GetType(T), parent)
    End Function

    Public Function CreateEntityOf(type As Type, Optional parent As Entity = Nothing) As IEntity
        Dim item As Entity

        ' If a parent is given, the item is linked to it either through a constructor taking the
        ' parent's type or, failing that, by setting the parent through the parent's child
        ' relation for this type.
        If parent IsNot Nothing AndAlso type.HasConstructorOf(parent.GetType) Then
            item = type.Create(parent)
        Else
            item = type.Create(Nothing)
            parent?.ChildRelationOf(type).SetValue(item, parent)
        End If

        ' Every created entity is registered, which puts it in Entities with state Added.
        Me.AddEntity(item)
        Return item

    End Function

    Public Sub AddEntityToDictionary(key As String, entity As Entity)
        ' Two rows that produce the same key are rejected, keeping one entity per key.
        If Me.DicEntities.Contains(key) Then Throw New SydadexException("PK repetida.")
        Me.DicEntities.Add(key, entity)
    End Sub

    Public Function GetOrAdd(Of T As Entity)(entity As T) As T
        ' Only detached entities are accepted. The entity itself serves as the query filter. If a
        ' stored match exists it is returned and the argument is not added. SingleOrDefault throws
        ' if more than one row matches.
        If entity.State <> DataRowState.Detached Then Throw New SydadexException(Language.Literals.EntityAlreadyAssociatedWithDatabase)
        Dim existsInDb = Me.GetEntities(Of T)(entity).SingleOrDefault
        If existsInDb Is Nothing Then
            Me.AddEntity(entity)
            existsInDb = entity
        End If
        Return existsInDb
    End Function

    Public Sub AddEntity(entity As Entity)

        ' An entity owned by another database is rejected; one with no database, or with this one,
        ' is adopted.
        If entity.Database IsNot Nothing And Not entity.Database Is Me Then Throw New SydadexException(Language.Literals.ThisRecordBelongsAnotherDatabase)

        entity.Database = Me

        Me.Entities.Add(entity)

        entity.State = DataRowState.Added

    End Sub

    Public Sub RemoveEntity(entity As Entity)
        entity.Database = Nothing
        Me.Entities.Remove(entity)
    End Sub

    Public Function PendingChanges() As IEnumerable(Of Entity)
        ' Any state other than Unchanged (Added, Modified, Deleted, Detached) counts as pending.
        Return Me.Entities.Where(Function(entity) Not entity.State = DataRowState.Unchanged)
    End Function

    Public Sub AcceptChanges()
        ' PendingChanges is re-read after each call instead of being enumerated once, so changes
        ' that entity.AcceptChanges makes to Entities or to states cannot break a running
        ' enumeration. The loop stops when FirstOrDefault finds nothing left outside Unchanged.
        Dim entity As Entity = Me.PendingChanges.FirstOrDefault

        While entity IsNot Nothing
            entity.AcceptChanges()
            entity = Me.PendingChanges.FirstOrDefault
        End While

    End Sub

    Public Sub DiscardChanges()
    End Sub

    Public Sub Deploy(Optional engine As EngineContext = Nothing)
        engine = engine.IfIsNull(New EngineContext)
        Dim action = New DeployDatabaseAction(Me)
        action.Execute(engine)
    End Sub

    ''' <summary>
    ''' As an iterator, the method runs nothing until it is enumerated, and each enumeration
    ''' executes the query again.
    ''' </summary>
    Public Iterator Function GetEntitiesOf(type As Type, Optional filter As Object = Nothing) As IEnumerable(Of Entity)

        Dim dbEntityType = CType(type, EntityType)
        Dim sydadexSql = DB.SelectRowsOf(type, filter)
        Dim table = Me.ExecuteQuery(sydadexSql)
        Dim pk = dbEntityType.PrimaryKeyColumns


        For Each row As DataRow In table.Rows


            Dim key = dbEntityType.DbFilter(row, pk)
            ' A known key yields the cached instance without reloading it, so that row's current
            ' values are not applied. A new key gets a fresh entity, loaded from the row and
            ' registered as Added.
            If Not Me.DicEntities.ContainsKey(key) Then

                Dim item = DirectCast(Me.CreateEntityOf(type, Nothing), Entity)
                item.LoadData(row)
                Me.AddEntityToDictionary(key, item)
                Yield item

            Else
                Yield Me.DicEntities(key)
            End If

        Next

    End Function

End Class
