' Describes one table or view from a row of the provider's table listing. The names are read from
' candidate columns that differ by provider. Columns, primary key, foreign keys, indexes and
' constraints are loaded lazily through the owning DatabaseInfo and cached in fields. A failed
' load is swallowed and returns an empty list without caching, so the next access tries again.
' OlvidaCampos and the Forget methods clear the caches, which forces a reload on the next access.
Option Strict On
Imports Sydadex.Sql
Imports System.IO

Public Class TablaInfo
	Private ReadOnly row As DataRow '<-- tener presente que es una referencia 
	Private ReadOnly Database As DatabaseInfo
	''' <summary>
	''' Nothing in these cache fields means "not loaded yet". Each getter fills its field on first
	''' use.
	''' </summary>
	Private _Campos As IEnumerable(Of CampoInfo)
	Private _PrimaryKey As IEnumerable(Of String)
	''' <summary> Listado de claves foráneas </summary>
	Private _ForeignKeys As IEnumerable(Of IForeignKey)
	Private _Indexes As IEnumerable(Of TableIndex)
	Private _Constraints As IEnumerable(Of TableConstraint)
	Friend Sub New(db As DatabaseInfo, schemarow As DataRow)
		Me.Database = db
		row = schemarow
	End Sub

	''' <summary>
	''' With no DatabaseInfo, only the members that read the row itself are usable; every loading
	''' member dereferences Database.
	''' </summary>
	Friend Sub New(schemaRow As DataRow)
		Me.New(Nothing, schemaRow)
	End Sub

	Friend Function NombreCatalogo() As String
		' Different providers name the catalog and schema columns differently. The first candidate
		' that is present and non-null is used.
		Return Me.ValorCampo({"TABLE_QUALIFIER", "TABLE_CATALOG", "TABLE_CAT"})
	End Function

	Public Function NombreEsquema() As String
		Return Me.ValorCampo({"TABLE_SCHEMA", "TABLE_OWNER", "TABLE_SCHEM"})
	End Function

	Public Function NombreTabla() As String
		Return Me.ValorCampo("TABLE_NAME")
	End Function

	Public Function TipoTabla() As String
		Return Me.ValorCampo("TABLE_TYPE")
	End Function

	Public Function EsVista() As Boolean
		Return Me.TipoTabla = "VIEW"
	End Function

	Public Function NombreCompleto() As String
		' With schema "dbo" and table "Orders", each part goes through EncorchetaSiToca and the
		' two are joined with a dot. With no schema, the bare table name is returned as it is.
		If String.IsNullOrEmpty(Me.NombreEsquema) Then
			Return Me.NombreTabla
		Else
			Return String.Format("{0}.{1}", Me.NombreEsquema.EncorchetaSiToca, Me.NombreTabla.EncorchetaSiToca)
		End If
	End Function

	''' <summary>
	''' Indica si se debe omitir la tabla en base a si tienen tipo y nombre, a si son de sistema y otras caracteristicas.
	''' </summary>
	Public Function Omitir() As Boolean
		' Tables without a type or name are skipped, and so are SYSTEM-prefixed types in any case,
		' ACCESS TABLE, SYNONYM, tables in the SYS, SYSTEM or CTXSYS schemas, and sysdiagrams.
		' Only the SYSTEM prefix check ignores case.
		If String.IsNullOrEmpty(Me.TipoTabla) Or String.IsNullOrEmpty(Me.NombreTabla) Then Return True

		'SYSTEM TABLE, o bien todo el esquema que venga 
		Return Me.TipoTabla.ToUpper.StartsWith("SYSTEM") Or
			{"ACCESS TABLE", "SYNONYM"}.Contains(Me.TipoTabla) Or
			{"SYS", "SYSTEM", "CTXSYS"}.Contains(Me.NombreEsquema) Or
			Me.NombreTabla = "sysdiagrams"
	End Function

	Private Function ValorCampo(ByVal nombreCampo As String) As String
		If Not row.Table.Columns.Contains(nombreCampo) Then Return String.Empty 'cuando falta la columna, retorno vacío
		If row.IsNull(nombreCampo) Then Return String.Empty 'cuando el campo viene vacío, retorno vacío
		' TrimEnd strips trailing padding, such as blanks in fixed-width character values.
		Return CStr(row.Item(nombreCampo)).TrimEnd()
	End Function

	Private Function ValorCampo(ByVal posiblesCampos As String()) As String
		Dim c = posiblesCampos.
		Where(Function(c1) row.Table.Columns.Contains(c1)).
		Where(Function(c1) Not row.IsNull(c1)).FirstOrDefault
		' When no candidate is present and non-null, the result is empty.
		If c Is Nothing Then Return String.Empty
		Return Me.ValorCampo(c)
	End Function

	Public Sub OlvidaCampos()
		Me._Campos = Nothing
		Me._PrimaryKey = Nothing
		Me.ForgetFKs()
		Me.ForgetIndexes()
		Me.ForgetConstraints()
	End Sub

	Public Sub ForgetFKs()
		_ForeignKeys = Nothing
	End Sub

	Public Sub ForgetIndexes()
		_Indexes = Nothing
	End Sub

	Public Sub ForgetConstraints()
		_Constraints = Nothing
	End Sub

	Public ReadOnly Property Campos As IEnumerable(Of CampoInfo)
		Get
			If _Campos Is Nothing Then
				Using Conn = Me.Database.NuevaConexion
					Try
						' Wraps each schema row and sorts by OrdinalPosition so the columns come
						' back in table order. Rows without a position get 0 and keep their
						' relative order, because OrderBy is stable.
						Dim result = (From r As DataRow In Me.CamposDataTable(Conn).Rows.Cast(Of DataRow)
									  Select r, c = New CampoInfo(r, Me)).
						 OrderBy(Function(a) a.c.OrdinalPosition).
						 Select(Function(a) a.c).
						 ToList
						Me._Campos = result
					Catch ex As Exception
						' On failure, an empty list is returned and nothing is cached, so a later
						' access retries.
						ex.ExcepcionSilenciosa
						Return {}
					End Try
				End Using
			End If

			Return _Campos
		End Get
	End Property

	Private Function CamposDataTable(ByVal Conn As Conexion) As DataTable
		' The restrictions are catalog, schema, table and column in that order. Empty parts go
		' through NullIfEmpty, and a null GetSchema restriction matches any value.
		Dim restrictionValues() As String = {
			Me.NombreCatalogo.NullIfEmpty,
			Me.NombreEsquema.NullIfEmpty,
			Me.NombreTabla.NullIfEmpty,
			Nothing 'COLUMN_NAME
		}
		Return Conn.Connection.GetSchema("COLUMNS", restrictionValues)
	End Function

	''' <summary> CamposDir con los nombres de las columnas que son PK </summary>
	Friend ReadOnly Property PrimaryKey As IEnumerable(Of String)
		Get
			If _PrimaryKey Is Nothing Then
				Try
					Using conn = Me.Database.NuevaConexion
						Dim catalogo = conn.Connection.Database
						If Not String.IsNullOrEmpty(catalogo) Then
							' A rooted path (a file-based database) is dropped so it does not
							' become part of the qualified table name.
							If Path.IsPathRooted(catalogo) Then catalogo = String.Empty 'Es una ruta...no debería estar aquí
						End If

						' Joins the non-empty catalog, schema and table parts, each quoted for the
						' dialect. For example, "Ventas", "dbo" and "Clientes" become a three-part
						' name, and an empty catalog leaves two parts.
						Dim tablename = String.Join(".", {catalogo, Me.NombreEsquema, Me.NombreTabla}.
						Where(Function(s) Not String.IsNullOrEmpty(s)).
						Select(Function(s) s.EncorchetaSiToca(Me.Database.Dialect)))

						' WHERE 1=0 returns no rows. Under CommandBehavior.KeyInfo the reader's
						' schema table still carries an IsKey flag for each column.
						Dim sql = String.Format("SELECT * FROM {0} WHERE 1=0", tablename)
						Dim cmd = conn.DbCommand(sql)
						Using reader = cmd.ExecuteReader(CommandBehavior.KeyInfo)
							Dim result As IEnumerable(Of String) = {}

							Dim data = reader.GetSchemaTable
							' If the provider's schema table lacks ColumnName or IsKey, an empty
							' key list is cached, and it is not retried until OlvidaCampos is
							' called.
							If data.Columns.Contains("ColumnName") And data.Columns.Contains("IsKey") Then
								result = (From dr As DataRow In data.Rows.Cast(Of DataRow)).
								 Where(Function(dr) CBool(dr("isKey"))).
								 Select(Function(dr) CStr(dr("ColumnName"))).
								ToList
							End If
							cmd.Cancel()
							Me._PrimaryKey = result
						End Using
					End Using
				Catch ex As Exception
					ex.ExcepcionSilenciosa
					Return {}
				End Try
			End If

			Return Me._PrimaryKey
		End Get
	End Property

	Public ReadOnly Property ForeignKeys As IEnumerable(Of IForeignKey)
		Get
			If _ForeignKeys Is Nothing Then
				Try
					' Foreign keys, indexes and constraints all come from DataSource, using the
					' table and schema names and the dialect. All three follow the same rule: no
					' caching on failure.
					_ForeignKeys = Me.Database.DataSource.GetForeignKeysOfTable(Me.NombreTabla, Me.NombreEsquema, Me.Database.Dialect)
				Catch ex As Exception
					ex.ExcepcionSilenciosa
					Return {}
				End Try
			End If
			Return _ForeignKeys
		End Get
	End Property

	Public ReadOnly Property Indexes As IEnumerable(Of TableIndex)
		Get
			If _Indexes Is Nothing Then
				Try
					Me._Indexes = Me.Database.DataSource.GetIndexesOfTable(Me.NombreTabla, Me.NombreEsquema, Me.Database.Dialect)
				Catch ex As Exception
					ex.ExcepcionSilenciosa
					Return {}
				End Try
			End If
			Return _Indexes
		End Get
	End Property

	Public ReadOnly Property Constraints As IEnumerable(Of TableConstraint)
		Get
			If Me._Constraints Is Nothing Then
				Try
					Me._Constraints = Me.Database.DataSource.GetConstraintsOfTable(Me.NombreTabla, Me.NombreEsquema, Me.Database.Dialect)
				Catch ex As Exception
					ex.ExcepcionSilenciosa
					Return {}
				End Try
			End If
			Return _Constraints
		End Get
	End Property

	Public Overrides Function ToString() As String
		' Appends the full qualified name to the base type name.
		Return MyBase.ToString & " " & Me.NombreCompleto
	End Function
End Class
