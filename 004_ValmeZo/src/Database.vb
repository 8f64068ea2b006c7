Option Strict On
Imports Sydadex.Sql

''' <summary> Clase para contener,manipular y guardar información </summary>
Public MustInherit Class Database
	''' <summary> Cadena de conexión </summary>
	Private _Connection As IDataSource

	''' <summary> Tipo de gestor de base de datos </summary>
	Private _Dialect As SqlDialect

	''' <summary> Listado de entidades que se van añadiendo al vuelo </summary>
	Private _Entities As New List(Of Entity)

	''' <summary> Listado de entidades que se van añadiendo al vuelo </summary>
	Private _DicEntities As New Dictionary(Of String, Entity)

	''' <summary> Coleccion de las frases enviadas al gestor de BBDD </summary>
	Public ReadOnly ExecutedSentences As New StringList

	''' <summary> Cadena de conexión </summary>
	Public Property Connection As IDataSource
		Get
			Return _Connection
		End Get
		Set(value As IDataSource)
			_Connection = value
		End Set
	End Property

	''' <summary> Tipo de gestor de BBDD </summary>
	Public Property Dialect As SqlDialect
		Get
			Return _Dialect
		End Get
		Set(value As SqlDialect)
			_Dialect = value
		End Set
	End Property

	''' <summary> Listado de entidades que se añaden al vuelo </summary>
	Friend ReadOnly Property Entities As List(Of Entity)
		Get
			Return _Entities
		End Get
	End Property

	''' <summary> Listado de entidades que se añaden al vuelo </summary>
	Friend ReadOnly Property DicEntities As Dictionary(Of String, Entity)
		Get
			Return _DicEntities
		End Get
	End Property

	''' <summary>
	''' The sentence is logged in ExecutedSentences before it is sent, so a failing statement
	''' still shows up in the log.
	''' </summary>
	Public Sub ExecuteNonQuery(ByVal sydadexSql As String, Optional engine As EngineContext = Nothing)
		' A missing engine context is replaced by a new default one, so callers may leave it
		' out.
		engine = engine.IfIsNull(New EngineContext)
		Me.ExecutedSentences.Add(sydadexSql)
		Me.Connection.ExecuteNonQuerySydadexSql(sydadexSql, engine)
	End Sub

	Public Function ExecuteNonQueryAndRetriveIdentity(ByVal sydadexSql As String, Optional engine As EngineContext = Nothing) As Long
		engine = engine.IfIsNull(New EngineContext)
		Me.ExecutedSentences.Add(sydadexSql)
		Return Connection.ExecuteNonQueryAndRetriveIdentity(sydadexSql, engine)
	End Function

	Friend Function ExecuteQuery(ByVal sydadexSql As String) As DataTable
		Me.ExecutedSentences.Add(sydadexSql)
		Try
			Return Connection.ExecuteSydadexSqlSelect(sydadexSql, Dialect)
		Catch ex As Exception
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
		Dim sentence = DB.SelectCountOf(entityType, filter)
		Dim valor = Me.ExecuteQuery(sentence).FirstCellOrDefault
		Return CInt(valor)
	End Function

	Public Function CreateEntity(Of T As IEntity)(Optional parent As Entity = Nothing) As T
		Return DirectCast(Me.CreateEntityOf(GetType(T), parent), T)
	End Function

	''' <summary>
	''' If the entity type has a constructor taking the parent's type, the parent goes in
	''' through it. Otherwise the entity is built without a parent and linked through the
	''' parent's child relation. Either way it is added to this database with state Added.
	''' </summary>
	Public Function CreateEntityOf(ByVal type As Type, Optional parent As Entity = Nothing) As IEntity
		Dim entity As Entity
		If parent IsNot Nothing AndAlso type.HasConstructorOf(parent.GetType) Then
			entity = DirectCast(type.Create(parent), Entity)
		Else
			entity = DirectCast(type.Create(Nothing), Entity)
			If parent IsNot Nothing Then
				Dim relacion = parent.ChildRelationOf(type)
				relacion.SetValue(entity, parent)
			End If
		End If
		Me.AddEntity(entity)
		Return entity
	End Function

	Friend Sub AddEntityToDictionary(key As String, entity As Entity)
		If Me.DicEntities.Contains(key) Then Throw New SydadexException("PK repetida.")
		Me.DicEntities.Add(key, entity)
	End Sub

	''' <summary>
	''' Devuelve el elemento pasado si el repositorio todavía no contiene ningún elemento IGUAL.
	''' En caso de existir devuelve directamente ese elemento y no añade el elemento nuevo al repositorio.
	''' </summary>
	Public Function GetOrAdd(Of T As Entity)(entity As T) As T
		' Only detached entities are accepted. The entity itself serves as the filter, and
		' SingleOrDefault throws if more than one match comes back.
		If entity.State <> DataRowState.Detached Then
			Throw New SydadexException(Language.Literals.EntityAlreadyAssociatedWithDatabase)
		Else
			Dim similitarEntity = Me.GetEntities(Of T)(entity).SingleOrDefault
			If similitarEntity Is Nothing Then
				Me.AddEntity(entity)
				similitarEntity = entity
			End If
			Return similitarEntity
		End If
	End Function

	Public Sub AddEntity(entity As Entity)
		' An entity owned by another Database is rejected. One already owned by this Database
		' passes the check.
		If entity.Database IsNot Nothing And entity.Database IsNot Me Then
			Throw New SydadexException(Language.Literals.ThisRecordBelongsAnotherDatabase)
		End If
		entity.Database = Me
		Me.Entities.Add(entity)
		' Any state other than Unchanged makes the entity show up in PendingChanges.
		entity.State = DataRowState.Added
	End Sub

	Friend Sub RemoveEntity(ByVal entity As Entity)
		entity.Database = Nothing
		Me.Entities.Remove(entity)
	End Sub

	Friend Function PendingChanges() As IEnumerable(Of Entity)
		Return Me.Entities.Where(Function(entity) Not entity.State = DataRowState.Unchanged)
	End Function

	Public Sub AcceptChanges()
		' PendingChanges is queried again after each entity because AcceptChanges changes that
		' entity's state. The loop ends only when no entity is left in a state other than
		' Unchanged.
		Dim entity = Me.PendingChanges.FirstOrDefault
		Do While entity IsNot Nothing
			entity.AcceptChanges()
			entity = Me.PendingChanges.FirstOrDefault
		Loop
	End Sub

	Public Sub DiscardChanges()
	End Sub

	Public Sub Deploy(Optional engine As EngineContext = Nothing)
		engine = engine.IfIsNull(New EngineContext)
		ExtensionesDeEngineActions.Execute(New DeployDatabaseAction(Me), engine)
	End Sub

	''' <summary>
	''' As an iterator, nothing runs until enumeration starts. Each row is keyed by its primary-key filter, so a record already loaded comes
	''' back as the same instance instead of a new one.
	''' </summary>
	Public Iterator Function GetEntitiesOf(type As Type, Optional filter As Object = Nothing) As IEnumerable(Of Entity)
		Dim tipo = type.EntityTypeOf
		Dim sentence = DB.SelectRowsOf(type, filter)
		Dim data = Me.ExecuteQuery(sentence)

		Dim pk = tipo.PrimaryKeyColumns
		For Each r As DataRow In data.Rows
			Dim key = tipo.DbFilter(r, pk)
			If Not Me.DicEntities.ContainsKey(key) Then
				' CreateEntityOf also puts the entity in Entities with state Added before
				' LoadData fills it.
				Dim ent = DirectCast(CreateEntityOf(type), Entity)
				ent.LoadData(r)
				Me.AddEntityToDictionary(key, ent)
				Yield ent
			Else
				Yield Me.DicEntities(key)
			End If
		Next
	End Function

End Class
