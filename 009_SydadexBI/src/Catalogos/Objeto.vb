' Wraps one BI_OBJETOS data row as a node of a catalog tree whose kind (folder, dimension,
' indicator or filter) comes from the stored type text. Most properties read and write row columns
' directly, and enum columns are parsed by name, falling back to a default when the text is not a
' member name. An object's SQL expression is built from its SELECT clause, its own WHERE text and
' the WHERE of its query filters. That expression drives type detection, list-of-values queries
' and, through Identificador, the tables it uses. Tables, identifier, list of values and icons are
' cached in fields, and the clause setters, ResetCaches and AnularLOV clear them, so edits must go
' through the public setters.
Imports Sydadex.BI.Core
Imports Sydadex.Framework
Imports Sydadex.Framework.General
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Aplicaciones
Imports System.Linq
Imports System.Text
Imports Sydadex.Sql

Namespace Catalogos

	<AttMetaClase(TiposBase.Objeto, TiposBase.Objetos)>
	Public NotInheritable Class Objeto
		Inherits ClaseBase
		Implements Sydadex.Sql.IObjeto

		''' <summary>
		''' Shared icon caches, filled on first use by the matching Ico*16 function and then reused
		''' by every instance.
		''' </summary>
		Private Shared _IcoObjetoDimension16 As Bitmap
		Private Shared _IcoObjetoIndicador16 As Bitmap
		Private Shared _IcoFiltro16 As Bitmap

		''' <summary>
		''' The ancestor of type Objetos as found by Ascendiente; Catalogo and most catalog-wide
		''' lookups below go through it.
		''' </summary>
		Public Function Objetos() As Objetos
			Return Ascendiente(TiposBase.Objetos)
		End Function
		Public Function Catalogo() As Catalogo
			Return Objetos.Catalogo
		End Function

		''' <summary>
		''' Foreign-key pattern repeated for ObjetoOrderBy, MiObjetoPk and TablaAdicional: a DB-null
		''' column reads as Nothing, otherwise the id is resolved with BuscarPrimo in the given
		''' table; assigning Nothing writes DB null.
		''' </summary>
		Public Property Campo As Campo
			Get
				If Not ObjetoRow.IsID_CAMPONull Then Return MyBase.BuscarPrimo(ObjetoRow.ID_CAMPO, Repo.Ds.BI_CAMPOS) Else Return Nothing
			End Get
			Set(value As Campo)
				If value Is Nothing Then ObjetoRow.SetID_CAMPONull() Else ObjetoRow.ID_CAMPO = value.Id
			End Set
		End Property

		Public Property ObjetoOrderBy As Objeto
			Get
				If Not ObjetoRow.IsID_OBJETO_ORDER_BYNull Then
					Dim obj = MyBase.BuscarPrimo(ObjetoRow.ID_OBJETO_ORDER_BY, Repo.Ds.BI_OBJETOS)
					Return obj
				Else
					Return Nothing
				End If
			End Get
			Set(value As Objeto)
				If value Is Nothing Then ObjetoRow.SetID_OBJETO_ORDER_BYNull() Else ObjetoRow.ID_OBJETO_ORDER_BY = value.Id
			End Set
		End Property
		''' <summary>
		''' Raw stored PK object; the public ObjetoPk only exposes it while PermitirLOV is true.
		''' </summary>
		Private Property MiObjetoPk As Objeto
			Get
				If Not ObjetoRow.IsID_OBJETO_PKNull Then
					Dim obj = MyBase.BuscarPrimo(ObjetoRow.ID_OBJETO_PK, Repo.Ds.BI_OBJETOS)
					Return obj
				Else
					Return Nothing
				End If
			End Get
			Set(value As Objeto)
				If value Is Nothing Then ObjetoRow.SetID_OBJETO_PKNull() Else ObjetoRow.ID_OBJETO_PK = value.Id
			End Set
		End Property

		Public Property TablaAdicional As Tabla
			Get
				If Not ObjetoRow.IsID_TABLA_ADICIONALNull Then Return MyBase.BuscarPrimo(ObjetoRow.ID_TABLA_ADICIONAL, Repo.Ds.BI_TABLAS) Else Return Nothing
			End Get
			Set(value As Tabla)
				If value Is Nothing Then ObjetoRow.SetID_TABLA_ADICIONALNull() Else ObjetoRow.ID_TABLA_ADICIONAL = value.Id
			End Set
		End Property

		Public Function TipoPadre() As TiposBase
			Return Padre.Tipo
		End Function

		''' <summary>
		''' Nothing when the parent is not itself an Objeto, which IdentificadorAlternativo uses to
		''' tell top-level objects apart.
		''' </summary>
		Public Function ObjetoPadre() As Objeto
			If Padre.Tipo = TiposBase.Objeto Then Return Padre Else Return Nothing
		End Function

		''' <summary>
		''' Filters direct children to Objeto nodes and materializes them, so callers get a snapshot
		''' list rather than a live query.
		''' </summary>
		Public Function SubObjetos() As IEnumerable(Of Objeto)
			Return Hijos.Where(Function(h) h.Tipo = TiposBase.Objeto).Select(Function(h) DirectCast(h, Objeto)).ToList
		End Function

		Friend Function ObjetoRow() As Sydadex.BI.SydadexService.dsBingo.BI_OBJETOSRow
			Return DataRow
		End Function

		''' <summary>
		''' Text that is not exactly an enum member name (the comparison is case-sensitive, so
		''' "objetodimension" fails) reads as ObjetoCarpeta, which makes EsCarpeta true for such
		''' rows.
		''' </summary>
		Public Property TipoObjeto As TiposObjetos
			Get
				Dim ta = GetType(TiposObjetos)
				If [Enum].GetNames(ta).Contains(ObjetoRow.TIPO_OBJETO) Then
					Return [Enum].Parse(ta, ObjetoRow.TIPO_OBJETO)
				Else
					Return TiposObjetos.ObjetoCarpeta
				End If
			End Get
			Set(value As TiposObjetos)
				' The icon is refreshed because IconoElemento picks the icon from TipoObjeto.
				ObjetoRow.TIPO_OBJETO = value.ToString
				ActualizarIcono()
			End Set
		End Property

		Public Property Autoselect As Boolean
			Get
				Return ObjetoRow.AUTOSELECT
			End Get
			Set(value As Boolean)
				ObjetoRow.AUTOSELECT = value
			End Set
		End Property

		Private Property MiClausulaSelect As String
			Get
				Return ObjetoRow.CLAUSULA_SELECT
			End Get
			Set(value As String)
				ObjetoRow.CLAUSULA_SELECT = value
			End Set
		End Property

		Private Property MiClausulaWhere As String
			Get
				Return ObjetoRow.CLAUSULA_WHERE
			End Get
			Set(value As String)
				ObjetoRow.CLAUSULA_WHERE = value
			End Set
		End Property

		Public Property TipoDato As TiposDatoBNG
			Get
				Dim ta = GetType(TiposDatoBNG)
				' Unrecognized type text falls back to Caracter, which TipoDatoDB then maps to a
				' database type.
				If [Enum].GetNames(ta).Contains(ObjetoRow.TIPO_DATO) Then Return [Enum].Parse(ta, ObjetoRow.TIPO_DATO) Else Return TiposDatoBNG.Caracter
			End Get
			Set(value As TiposDatoBNG)
				ObjetoRow.TIPO_DATO = value.ToString
			End Set
		End Property

		Public Property AutoTipoDatoDb As Boolean
			Get
				Return ObjetoRow.AUTO_TIPO_DATO_DB
			End Get
			Set(value As Boolean)
				ObjetoRow.AUTO_TIPO_DATO_DB = value
			End Set
		End Property

		''' <summary>
		''' Raw stored database type; TipoDatoDB decides whether it is used or derived.
		''' </summary>
		Private Property MiTipoDatoDb As String
			Get
				Return ObjetoRow.TIPO_DATO_DB
			End Get
			Set(value As String)
				ObjetoRow.TIPO_DATO_DB = value
			End Set
		End Property

		Public Property LongitudDato As Integer
			Get
				Return ObjetoRow.LONGITUD_DATO
			End Get
			Set(value As Integer)
				ObjetoRow.LONGITUD_DATO = value
			End Set
		End Property

		Public Property PrecisionDato As Integer
			Get
				Return ObjetoRow.PRECISION_DATO
			End Get
			Set(value As Integer)
				ObjetoRow.PRECISION_DATO = value
			End Set
		End Property
		''' <summary>
		''' Raw flag only; PermitirLOV also requires the object to be a dimension.
		''' </summary>
		Private Property MiMantenerLov As Boolean
			Get
				Return ObjetoRow.MANTENER_LOV
			End Get
			Set(value As Boolean)
				ObjetoRow.MANTENER_LOV = value
			End Set
		End Property

		Public Property RecursoIcono As Integer
			Get
				Return ObjetoRow.RECURSO_ICONO
			End Get
			Set(value As Integer)
				ObjetoRow.RECURSO_ICONO = value
			End Set
		End Property

		Private Property MiNombreEtl As String
			Get
				Return ObjetoRow.NOMBRE_ETL
			End Get
			Set(value As String)
				ObjetoRow.NOMBRE_ETL = value
			End Set
		End Property
		Private Property MiNombreCorto As String
			Get
				Return ObjetoRow.NOMBRE_CORTO
			End Get
			Set(value As String)
				ObjetoRow.NOMBRE_CORTO = value
			End Set
		End Property

		Public Property AutoNombreCorto As Boolean
			Get
				Return ObjetoRow.AUTO_NOMBRE_CORTO
			End Get
			Set(value As Boolean)
				ObjetoRow.AUTO_NOMBRE_CORTO = value
			End Set
		End Property

		Public Property AutoNombreEtl As Boolean
			Get
				Return ObjetoRow.AUTO_NOMBRE_ETL
			End Get
			Set(value As Boolean)
				ObjetoRow.AUTO_NOMBRE_ETL = value
			End Set
		End Property

		Public Property Formato As String
			Get
				Return ObjetoRow.FORMATO
			End Get
			Set(value As String)
				ObjetoRow.FORMATO = value
			End Set
		End Property
		Private Property MiTipoDimensionTiempo As TiposDimensionTiempo
			Get
				Dim ta = GetType(TiposDimensionTiempo)
				' Unrecognized text reads as NoAplicable; the public TipoDimensionTiempo adds the
				' time-table check.
				If [Enum].GetNames(ta).Contains(ObjetoRow.TIPO_DIMENSION_TIEMPO) Then Return [Enum].Parse(ta, ObjetoRow.TIPO_DIMENSION_TIEMPO) Else Return TiposDimensionTiempo.NoAplicable
			End Get
			Set(value As TiposDimensionTiempo)
				ObjetoRow.TIPO_DIMENSION_TIEMPO = value.ToString
			End Set
		End Property

		Public Property ActualizarLovCadaVez As Boolean
			Get
				Return ObjetoRow.ACTUALIZAR_LOV_CADA_VEZ
			End Get
			Set(value As Boolean)
				ObjetoRow.ACTUALIZAR_LOV_CADA_VEZ = value
			End Set
		End Property

		Public Property EsDimensionGeografica As Boolean
			Get
				Return ObjetoRow.ES_DIMENSION_GEOGRAFICA
			End Get
			Set(value As Boolean)
				ObjetoRow.ES_DIMENSION_GEOGRAFICA = value
			End Set
		End Property

		Private Property MiClausulaDimGeografica As String
			Get
				Return ObjetoRow.CLAUSULA_DIM_GEOGRAFICA
			End Get
			Set(value As String)
				ObjetoRow.CLAUSULA_DIM_GEOGRAFICA = value
			End Set
		End Property

		''' <summary>
		''' Raw flag; the public Ocultado setter also notifies the catalog.
		''' </summary>
		Private Property MiOcultado As Boolean
			Get
				Return ObjetoRow.OCULTADO
			End Get
			Set(value As Boolean)
				ObjetoRow.OCULTADO = value
			End Set
		End Property

		Public Property FiltrarObjeto As Boolean
			Get
				Return ObjetoRow.FILTRAR_OBJETO
			End Get
			Set(value As Boolean)
				ObjetoRow.FILTRAR_OBJETO = value
			End Set
		End Property

		''' <summary>
		''' Each child row of BI_OBJETOS becomes an Objeto with this instance as parent.
		''' </summary>
		Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
			Return New Objeto(Me, dr)
		End Function

		''' <summary>
		''' Every non-folder gets the dimension icon here regardless of its kind; IconoElemento is
		''' the per-kind choice.
		''' </summary>
		Public Overrides Function IconoPredeterminado() As Bitmap
			If Not EsCarpeta Then
				Return IcoObjetoDimension16()
			Else
				Return MyBase.IconoPredeterminado
			End If
		End Function

		''' <summary>
		''' The base64 text is decoded once; Image.FromStream needs its stream open for the image's
		''' lifetime, so the image is copied into a new Bitmap before the Using block disposes the
		''' stream.
		''' </summary>
		Public Shared Function IcoObjetoDimension16() As Bitmap
			If _IcoObjetoDimension16 Is Nothing Then
				Const i As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAfBJREFUOE+1kz1oE2EYx4/qVIsfS42Ki4ODDrqIg5OI0oriF4i6uKjgEKLUQipESoeGCukRQ6yKqNjKRZt20VSSXhNiUYS2oy5HoJCLaamNJhdJ6OXu592hICSRIPjCHx7e93n//+dTEP7XMU2TP9GyTvqLwek3VbY9rDg4OVHk9ecVNE3DMAz+ShT4ZNAmluka/Upw9juihe6xVdaLGn1xhXw+j67rjUnSqvV5uMzZSIHbyR8Mfazg/1Chd0bjlFSgLVAiGE06JA0jOTOpsVlcpSta5tJUlWvJNa7Ka1yIVTkyXqYj8I3DwTlSqZSTTl0q2+8VEIY12h/o7HxhsucVDnaMmawbscK2UnPdXSQcDpPL5eoJXOIKwn2djU9glwT7xi1EYXcEtjwDYcSgczCDz+cjk8nUExx/mmXDI4O9luqxGJyX4aKF7inYbxFtemxwaGC6OcHEwhLt/mWOvoUrabgzB/3zcH0WTiSgY3CJyzf7CYVCjVOwC3PjpUKnX8X9ziCyCJMq9Lw3cFl353yjeDweZFluXES7NXZxhp5Pc7BvBlfvAlt75jlwK2YpD+B2u5EkyfFpOlD2kNgOiUQCURTxer0ObDsej6OqavNB+t3XWq1GqVQim82iKIoD2y4Wi9hvLe/EPy9Tywq/HH8CiZiwva1enzMAAAAASUVORK5CYII="
				Using ms = New IO.MemoryStream(Convert.FromBase64String(i))
					_IcoObjetoDimension16 = New Bitmap(Image.FromStream(ms))
				End Using
			End If
			Return _IcoObjetoDimension16
		End Function

		Public Shared Function IcoObjetoIndicador16() As Bitmap
			If _IcoObjetoIndicador16 Is Nothing Then
				Const i As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAeZJREFUOE+1kz9oE2EYxmtwE9TF2IqTg4Kgg7Sm0tZgXFol2mpBqNaCBmppjrOtSjocUhWxSjxCiGJRQUWCg4uCkBgMbhXBwfXIlAupdkoiJubuu593VwUhiQTBDx744H3f53n/dnT8r2dZFn+ibR3x6T2GPEz9YJeLb+Egq9nXVCoVhBD8lUg8j2Lu81CdHKT6NEbtiUp1agjRsx4tOk+xWMQwjOYkjrLV7aEmn8CMzSMeLyIe3sS4e5madBzTtr1birkkTTOpz4zwY2AzVngQro5j3ZGwbk+DchrrwmHqBzbw+cwhstmsW05DKd8D2+wM1mEFt0NoP8iBNZzrhqOd4POw4u8kkUhQKBQaCUq2kaEtMLYLpmyCmQGY9cN0L4zvhmAX+T4viqKQy+UaCVZCRxCjO2zVflg4BtGxNVwfhjk/4tROsiN9rQm+vHnJqm8j3LAD7ocgeQleXIGlSbg1ytfeTSyEJojH481LcBqjKRfR+7ciHthBy3H4eA/xKIxu78OzsyeRZZlMJtO8ic5onOa8VRdJBXx82OtleY+XV/4erp2fQJIkksmk69NyoZwlcRzS6TSqqhKJRFw4/1Qqha7rrRfp91xN06RcLpPP59E0zYXzL5VKOLa2b+Kfj6lthV+OPwE/kZ+nkZjLOgAAAABJRU5ErkJggg=="
				Using ms = New IO.MemoryStream(Convert.FromBase64String(i))
					_IcoObjetoIndicador16 = New Bitmap(Image.FromStream(ms))
				End Using
			End If
			Return _IcoObjetoIndicador16
		End Function

		Public Shared Function IcoFiltro16() As Bitmap
			If _IcoFiltro16 Is Nothing Then
				Const i As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAG5JREFUOE/VklEKACEIRP3w4B3NmxmzMItEZdjPbiAFOa8ZSeQzS1W9NXlqd8bd1DRF46W7OMrMXvgyNSBoRgOF3OksHRkhEXAsJj1CYH2Ze2cnDjS1PWsAADFKrwPIGGXAtYPrGfDjAFQa4n9EHQv0cU2ukP0/AAAAAElFTkSuQmCCAAAAAAAAAAAAAAAAAAAAAA=="
				Using ms = New IO.MemoryStream(Convert.FromBase64String(i))
					_IcoFiltro16 = New Bitmap(Image.FromStream(ms))
				End Using
			End If
			Return _IcoFiltro16
		End Function
		''' <summary>
		''' Created in the constructor and returned by PermisosDefinidos and consulted by
		''' OcultoPara.
		''' </summary>
		Public Property Permisos As Permisos

		Public Property Ocultado As Boolean
			Get
				Return MiOcultado
			End Get
			Set(value As Boolean)
				' Leaving early when nothing changes avoids a needless Catalogo.OcultosCambiados
				' notification.
				If value = Ocultado Then Exit Property
				MiOcultado = value
				Catalogo.OcultosCambiados()
			End Set
		End Property

		Protected Overrides Function PermisosDefinidos() As Aplicaciones.Permisos
			Return Permisos
		End Function

		''' <summary>
		''' Exposes Catalogo through the IObjeto interface.
		''' </summary>
		Private Property ICatalogo_Catalogo As ICatalogo Implements IObjeto.Catalogo
			Get
				Return Me.Catalogo
			End Get
			Set(value As ICatalogo)
				Throw New NotImplementedException
			End Set
		End Property
		Private Property ObjectType As Sql.ObjectType Implements IObjeto.ObjectType
			Get
				' Folders report Folder; any other kind reports Nothing converted to ObjectType.
				If EsCarpeta Then
					Return Sydadex.Sql.ObjectType.Folder
				Else
					Return Nothing
				End If
			End Get
			Set(value As Sql.ObjectType)
				Throw New NotImplementedException
			End Set
		End Property

		''' <summary>
		''' Precedence: while the catalog is temporarily showing hidden objects nothing is hidden;
		''' with no user, no permissions or no entry for that user the object's own Ocultado flag
		''' decides; otherwise it is hidden only when that user's default profile is Oculto.
		''' </summary>
		Public Overrides Function OcultoPara(u As Repositorio.Usuario) As Boolean
			If Catalogo.MostrarTemporalmenteObjetosOcultos Then Return False Else If u Is Nothing OrElse Permisos Is Nothing OrElse Permisos.PermisoDe(u) Is Nothing Then Return Ocultado
			Return Permisos.PermisoDe(u).PerfilPredeterminado = PerfilesPredeterminados.Oculto
		End Function

		Property ID As Integer Implements IObjeto.ID
			Get
				Return MyBase.Id()
			End Get
			Set(value As Integer)
				Throw New NotImplementedException
			End Set
		End Property

		Public Overrides ReadOnly Property EsCarpeta As Boolean
			Get
				' Because TipoObjeto falls back to ObjetoCarpeta, rows with unrecognized type text
				' count as folders here.
				Return Me.TipoObjeto = TiposObjetos.ObjetoCarpeta
			End Get
		End Property

		Public Function EsFiltro() As Boolean
			Return Me.TipoObjeto = TiposObjetos.ObjetoFiltro
		End Function

		Public Function EsDimension() As Boolean
			Return Me.TipoObjeto = TiposObjetos.ObjetoDimension
		End Function

		Public Function EsIndicador() As Boolean
			Return Me.TipoObjeto = TiposObjetos.ObjetoIndicador
		End Function
		''' <summary>
		''' Built in the constructor; its WHERE text is ANDed into ClausulaWhere.
		''' </summary>
		Public Property FiltrosConsulta As FiltrosConsultas

		''' <summary>
		''' Self reference declared WithEvents so the Handles clauses below receive this instance's
		''' own ElementoMovido and NombreCambiado events.
		''' </summary>
		Private WithEvents Yo As Objeto

		''' <summary>
		''' The base constructor binds row and parent before DefineHijos registers BI_OBJETOS as the
		''' child table; Yo is assigned last, so the event handlers attach only once the instance is
		''' fully built.
		''' </summary>
		Public Sub New(padre As Object, dr As DataRow)

			MyBase.New(padre, dr)
			Me.DefineHijos(Repo.Ds.BI_OBJETOS)

			Permisos = New Permisos(Me)
			FiltrosConsulta = New FiltrosConsultas(Me)
			Yo = Me
		End Sub

		''' <summary>
		''' Only Objeto nodes from the same Objetos container are accepted as children; a null
		''' argument throws.
		''' </summary>
		Default Public Overrides ReadOnly Property AdmiteElHijo(h As ClaseBase) As Boolean
			Get
				If h Is Nothing Then Throw New General.SydadexArgumentoNulo("h")
				If h.Tipo = TiposBase.Objeto Then Return DirectCast(h, Objeto).Objetos Is Me.Objetos Else Return False
			End Get
		End Property

		Public Overrides ReadOnly Property AdmiteElDrop(h As ClaseBase) As Boolean
			Get
				Return Me.Objetos.AdmiteElDrop(h)
			End Get
		End Property

		''' <summary>
		''' Dispatch on the dropped kind: a table (direct or via TablaEnHoja) creates a table folder
		''' under this node. A field from this catalog becomes a child when this is a folder, or a
		''' sibling placed after this node otherwise. Fields from another catalog are ignored. An
		''' object from the origin catalog dropped into a cube goes through DropObjetoCubo, and
		''' everything else goes to the base handling.
		''' </summary>
		Public Overrides Sub ElementoDrop(o As ClaseBase)
			If o Is Nothing Then Throw New General.SydadexArgumentoNulo("o")
			If o.Tipo = TiposBase.TablaEnHoja Then
				Dim te As TablaEnHoja = o
				Objetos.CrearCarpetaTabla(te.Tabla, Me)
			ElseIf o.Tipo = TiposBase.Tabla Then
				Dim t As Tabla = o
				Objetos.CrearCarpetaTabla(t, Me)
			ElseIf o.Tipo = TiposBase.Campo Then
				Dim c As Campo = o
				If c.Tabla IsNot Nothing AndAlso c.Tabla.Catalogo Is Me.Catalogo Then
					If EsCarpeta Then
						Objetos.CrearObjetoCampo(c, Me)
					Else
						Objetos.CrearObjetoCampo(c, Padre).MoverDespuesDe(Me)
					End If
				End If
			ElseIf o.Tipo = TiposBase.Objeto Then
				Dim objOri = CType(o, Objeto)
				If objOri.Catalogo Is Catalogo.CatalogoOrigen AndAlso Catalogo.EsCubo Then
					Objetos.DropObjetoCubo(objOri, Me)
				Else
					MyBase.ElementoDrop(o)
				End If
			Else
				MyBase.ElementoDrop(o)
			End If

		End Sub

		''' <summary>
		''' Filters have no SELECT, so they read as empty even if text is stored; the setter clears
		''' the tables cache so Tablas is recomputed.
		''' </summary>
		Public Property ClausulaSelect As String
			Get
				If EsFiltro() Then Return String.Empty Else Return MiClausulaSelect
			End Get
			Set(value As String)
				MiClausulaSelect = value
				_Tablas = Nothing
			End Set
		End Property


		''' <summary>
		''' For a filter the expression is only its WHERE. Otherwise, e.g. SELECT "T.A", WHERE
		''' "T.B&gt;1" and an extra table aliased "X" give "((T.A) WHERE (T.B&gt;1)) USING (X)";
		''' with a blank WHERE it is just the SELECT text before the USING wrap.
		''' </summary>
		Public Property SQL As String Implements IObjeto.SQL
			Get
				Dim res As String
				If EsFiltro() Then
					res = ClausulaWhere()
				Else
					If String.IsNullOrEmpty(ClausulaWhere.Trim) Then res = ClausulaSelect Else res = String.Format("({0}) WHERE ({1})", ClausulaSelect, ClausulaWhere())
					If TablaAdicional IsNot Nothing Then
						res = String.Format("({0}) USING ({1})", res, TablaAdicional.NombreAlias)
					End If
				End If
				Return res
			End Get

			Set(value As String)
				Throw New NotImplementedException
			End Set

		End Property

		''' <summary>
		''' Collects the object's own WHERE and its query filters' WHERE, skipping empty ones, and
		''' joins them with ConcatenarLineasAND.
		''' </summary>
		Public Function ClausulaWhere() As String

			Dim Ands As New List(Of String)

			If ClausulaWhereSQL <> "" Then Ands.Add(ClausulaWhereSQL)
			If FiltrosConsulta IsNot Nothing AndAlso FiltrosConsulta.ClausulaWhere <> "" Then Ands.Add(FiltrosConsulta.ClausulaWhere)
			Return General.Cadena.ConcatenarLineasAND(Ands)
		End Function

		''' <summary>
		''' Identificador stays fixed after its first computation, so callers must reset it here
		''' when names elsewhere in the catalog change.
		''' </summary>
		Friend Sub ResetCaches()
			_Tablas = Nothing
			MiIdentificador = Nothing
		End Sub

		''' <summary>
		''' Nothing means not yet computed; Tablas fills it from Catalogo.TablasEn(Identificador) on
		''' first call.
		''' </summary>
		Private _Tablas As IEnumerable(Of Tabla)
		Public Function Tablas() As IEnumerable(Of Tabla)
			If Me._Tablas Is Nothing Then Me._Tablas = Catalogo.TablasEn(Identificador)
			Return Me._Tablas
		End Function

		''' <summary>
		''' Depth-first search over this object and all its descendants, stopping at the first one
		''' found in misObjetos.
		''' </summary>
		Public Function IncluyeAlgunObjetoDe(misObjetos As IEnumerable(Of Objeto)) As Boolean

			If misObjetos.Contains(Me) Then Return True
			For Each so In Me.SubObjetos
				If so.IncluyeAlgunObjetoDe(misObjetos) Then Return True
			Next
			Return False
		End Function


		Public Property ClausulaDimGeografica As String
			Get
				Return MiClausulaDimGeografica
			End Get
			Set(value As String)
				' Null is rejected and the text is trimmed before storing; the tables cache is
				' cleared as with the other clause setters.
				If value Is Nothing Then Throw New General.SydadexArgumentoNulo("value")
				MiClausulaDimGeografica = value.Trim
				_Tablas = Nothing
			End Set

		End Property

		Public Property ClausulaWhereSQL As String
			Get
				Return MiClausulaWhere
			End Get
			Set(value As String)
				If value Is Nothing Then Throw New General.SydadexArgumentoNulo("value")
				MiClausulaWhere = value.Trim
				_Tablas = Nothing
			End Set
		End Property


		Public Function CrearObjetoCampo(c As Campo) As Objeto
			Return Objetos.CrearObjetoCampo(c, Me)
		End Function

		Public Function NuevoObjeto(tipo As TiposObjetos) As Objeto
			Return Objetos.NuevoObjeto(Me, tipo)
		End Function
		''' <summary>
		''' When the auto flag is set or no type is stored, the type is derived from the active
		''' technology's default for TipoDato, or from the TipoDato enum name when no technology is
		''' active. A stored type is used only when the flag is off and the text is non-empty.
		''' </summary>
		Public Property TipoDatoDB As String Implements IObjeto.DataTypeSql
			Get
				If Me.AutoTipoDatoDb Or MiTipoDatoDb = "" Then
					Dim tecno = Objetos.Catalogo.TecnologiaActiva
					If tecno IsNot Nothing Then
						Return tecno.TiposDatos.TipoPredeterminado(TipoDato)
					Else
						Return TipoDato.ToString
					End If
				Else
					Return MiTipoDatoDb
				End If
			End Get
			Set(value As String)
				MiTipoDatoDb = value
			End Set
		End Property
		Property NombreCorto As String Implements IObjeto.NombreCorto

			Get
				' With the auto flag the short name follows Nombre; the stored value is kept but
				' ignored.
				If Me.AutoNombreCorto Then
					Return Me.Nombre
				Else
					Return MiNombreCorto
				End If

			End Get
			Set(value As String)
				MiNombreCorto = value
			End Set
		End Property
		Property NombreETL As String Implements IObjeto.NombreETL

			Get
				If Me.AutoNombreEtl Then
					' With the auto flag spaces become underscores, e.g. "Ventas netas" gives
					' "Ventas_netas".
					Return Me.Nombre.Replace(" ", "_")
				Else
					Return MiNombreEtl
				End If
			End Get
			Set(value As String)
				MiNombreEtl = value
			End Set
		End Property
		''' <summary>
		''' Builds the result-column name from Nombre. Spaces become "_" and text is lowercased,
		''' accented letters are folded, and () ' [ ] become "_". Each run of letters and digits is
		''' then capitalized at its start, underscores are dropped and other characters become "_".
		''' A leading digit gets a "_" prefix, and reserved words get a "_" suffix. E.g. "Precio
		''' medio" gives "PrecioMedio", "3 meses" gives "_3Meses" and "From" gives "From_".
		''' </summary>
		Public ReadOnly Property CampoAlias As String
			Get
				Const PR = "td,ytd,mtd,qtd,select,from,table"
				Dim Reserved = PR.ToUpperInvariant.Split(","c).ToList
				Const Accentuadas As String = "áéíóúàèìòùäëïöüçñ()'[]"
				Dim SinAccentuar As String = "aeiouaeiouaeioucn_____"
				Const Numeros As String = "0123456789"
				Dim i As Integer
				Dim Al As String = Me.Nombre.Replace(" ", "_").ToLowerInvariant
				For i = 0 To Accentuadas.Length - 1
					Al = Al.Replace(Accentuadas.Substring(i, 1), SinAccentuar.Substring(i, 1))
				Next
				Dim Prefijo As String = ""
				If Al <> "" AndAlso Numeros.Contains(Al.First) Then Prefijo = "_"
				' The folding table is reused here as the set of allowed characters.
				SinAccentuar = "abcdefghijklmnopqrstuvwxyz0123456789"
				Dim Upper = True
				For Each l As String In Al.ToCharArray
					If SinAccentuar.Contains(l) Then
						Prefijo &= IIf(Upper, l.ToUpperInvariant, l)
						Upper = False
					ElseIf l = "_" Then
						Upper = True
					Else
						Prefijo &= "_"
					End If
				Next
				If Reserved.Contains(Prefijo.ToUpperInvariant) Then Prefijo = Prefijo & "_"
				Return Prefijo
			End Get
		End Property
		''' <summary>
		''' Wraps the expression as "SELECT expr FROM CATALOG [name]" and parses it for this
		''' catalog; Single throws unless exactly one column results, and parse errors propagate to
		''' the callers, which catch them.
		''' </summary>
		Private Function ColumnSource(sql As String) As Column
			Dim context As New Context(Catalogo)
			Dim select1 As [Select] = context.ParseSingleSelect(String.Format("SELECT {0} FROM CATALOG [{1}]", sql, Catalogo.Nombre))
			Return select1.ColumnSources.Single
		End Function
		''' <summary>
		''' An empty SELECT makes the object a filter; otherwise the full SQL is parsed and the
		''' column decides dimension or indicator. Any failure comes back as a critical message
		''' instead of an exception.
		''' </summary>
		Public Function ActualizarTipoObjeto() As General.SydadexMensaje
			Try
				If String.IsNullOrEmpty(Me.ClausulaSelect) Then
					TipoObjeto = TiposObjetos.ObjetoFiltro
				Else
					Dim column = ColumnSource(Me.SQL)
					If column.EsDimension Then
						Me.TipoObjeto = TiposObjetos.ObjetoDimension
					Else
						Me.TipoObjeto = TiposObjetos.ObjetoIndicador
					End If
				End If
				Return General.SydadexMensaje.Info("Actualización correcta")
			Catch ex As Exception
				Return General.SydadexMensaje.Critico(ex.Message)
			End Try
		End Function
		''' <summary>
		''' Reads each clause in its humanized form and writes it back through the setter, which
		''' stores the dehumanized form. The two clauses use separate Try blocks so a SELECT failure
		''' still lets the WHERE be saved.
		''' </summary>
		Public Sub GuardarSqlInmutable()
			Try
				Me.ClausulaSelectInmutable = Me.SelectInmutable
			Catch ex As Exception
				Dim mb As New System.Text.StringBuilder
				mb.AppendLine("Problema al guardar la cláusula SELECT.")
				mb.AppendLine()
				mb.AppendLine(ex.Message)
				BoxBI.MensajeCritico(mb.ToString)
			End Try
			Try
				Me.ClausulaWhereSQL = Me.WhereSQLInmutable
			Catch ex As Exception
				Dim mb As New System.Text.StringBuilder
				mb.AppendLine("Problema al guardar la cláusula WHERE.")
				mb.AppendLine()
				mb.AppendLine(ex.Message)
				BoxBI.MensajeCritico(mb.ToString)
			End Try
		End Sub
		''' <summary>
		''' On a parse failure the message is shown and the raw stored clause is returned instead.
		''' </summary>
		Public Function SelectInmutable() As String
			Try
				Return Me.ClausulaSelectInmutable
			Catch ex As Exception
				BoxBI.MensajeCritico(ex.Message)
				Return Me.ClausulaSelect
			End Try
		End Function
		Public Function WhereSQLInmutable() As String
			Try
				Return Me.ClausulaWhereSQLInmutable
			Catch ex As Exception
				BoxBI.MensajeCritico(ex.Message)
				Return Me.ClausulaWhereSQL
			End Try
		End Function
		''' <summary>
		''' The condition is wrapped in parentheses so it parses as one select column. Native code
		''' is taken before HumanizaBingoSql is switched on the same Column, and when both
		''' renderings match the stored text is returned unchanged to keep its formatting.
		''' </summary>
		Private Property ClausulaWhereSQLInmutable() As String
			Get
				If String.IsNullOrEmpty(Me.ClausulaWhereSQL) Then Return String.Empty

				Dim Column = ColumnSource("(" + Me.ClausulaWhereSQL + ")")
				Dim nativo = Column.CodigoBingoSql()
				Column.HumanizaBingoSql = True
				Dim humanizada = Column.CodigoBingoSql
				If nativo = humanizada Then Return Me.ClausulaWhereSQL
				Return humanizada
			End Get
			Set(value As String)
				If String.IsNullOrEmpty(value.Trim) Then
					Me.ClausulaWhereSQL = value.Trim
					Exit Property
				End If
				Dim Column = ColumnSource("(" + value + ")")
				Dim humanizada = Column.CodigoBingoSql
				Column.DeshumanizaBingoSql = True
				Dim nativo = Column.CodigoBingoSql()
				If nativo = humanizada Then
					Me.ClausulaWhereSQL = value
				Else
					Me.ClausulaWhereSQL = nativo
				End If
			End Set
		End Property
		''' <summary>
		''' Same round-trip as the WHERE version, but the SELECT text is parsed without extra
		''' parentheses.
		''' </summary>
		Private Property ClausulaSelectInmutable() As String
			Get
				If String.IsNullOrEmpty(Me.ClausulaSelect) Then Return String.Empty

				Dim Column = ColumnSource(Me.ClausulaSelect)
				Dim nativo = Column.CodigoBingoSql()
				Column.HumanizaBingoSql = True
				Dim humanizada = Column.CodigoBingoSql
				If nativo = humanizada Then Return Me.ClausulaSelect
				Return humanizada
			End Get
			Set(value As String)
				If String.IsNullOrEmpty(value.Trim) Then
					Me.ClausulaSelect = value.Trim
					Exit Property
				End If
				Dim Column = ColumnSource(value)
				Dim humanizada = Column.CodigoBingoSql
				Column.DeshumanizaBingoSql = True
				Dim nativo = Column.CodigoBingoSql()
				If nativo = humanizada Then
					Me.ClausulaSelect = value
				Else
					Me.ClausulaSelect = nativo
				End If
			End Set
		End Property
		''' <summary>
		''' Per-kind icon; folders use the base default, unlike IconoPredeterminado above.
		''' </summary>
		Public Overrides Function IconoElemento() As Bitmap

			Select Case TipoObjeto
				Case TiposObjetos.ObjetoCarpeta
					Return MyBase.IconoPredeterminado
				Case TiposObjetos.ObjetoDimension
					Return IcoObjetoDimension16()
				Case TiposObjetos.ObjetoFiltro
					Return IcoFiltro16()
				Case TiposObjetos.ObjetoIndicador
					Return IcoObjetoIndicador16()
				Case Else
					Return MyBase.IconoElemento
			End Select
		End Function

		Public Function EsDimensionTiempo() As Boolean
			' True when any table the object uses is a time table.
			Return (From t In Tablas() Where t.EsTablaTiempo).Count <> 0
		End Function

		Public Property TipoDimensionTiempo As TiposDimensionTiempo
			Get
				' The stored kind is reported only while the object is a time dimension; the
				' setter stores it regardless.
				If EsDimensionTiempo() Then Return MiTipoDimensionTiempo Else Return TiposDimensionTiempo.NoAplicable
			End Get
			Set(value As TiposDimensionTiempo)
				MiTipoDimensionTiempo = value
			End Set
		End Property

		Public Function LovConPK() As Boolean
			Return ObjetoPk IsNot Nothing
		End Function

		Public Property ObjetoPk As Objeto
			Get
				' Hidden while the list of values is not allowed, so LovConPK is false then too.
				If PermitirLOV Then Return MiObjetoPk Else Return Nothing
			End Get
			Set(value As Objeto)
				MiObjetoPk = value
			End Set
		End Property

		Private Function CoincideCon(campo As Campo) As Boolean
			' Case-insensitive match of the SELECT against the field's full name, and only when no
			' raw WHERE is stored.
			Return Me.ClausulaSelect.ToUpperInvariant = campo.NombreCompleto.ToUpperInvariant AndAlso
				Me.MiClausulaWhere = String.Empty
		End Function

		''' <summary>
		''' With a PK, returns the PK of the first cached entry whose Valor is the very object given
		''' (Is comparison), or DBNull.Value when none matches or the PK is Nothing; without a PK
		''' the value itself is returned.
		''' </summary>
		Friend Function ObtenerPK(o As Object) As Object
			If LovConPK() Then
				Return If((From v In ValoresListaValores() Where v.Valor Is o).Select(Function(v) v.PK).FirstOrDefault, DBNull.Value)
			Else
				Return o
			End If
		End Function


		''' <summary>
		''' Nothing means the list has not been loaded or was cleared; LovActualizado tests exactly
		''' this.
		''' </summary>
		Private _ValoresListaValores As IEnumerable(Of ValorListaValores)
		''' <summary>
		''' Valor comes from the column named by CampoAlias; the PK is read from the last column,
		''' which relies on ActualizarLOV adding the PK object after this one. When the alias column
		''' is missing Valor is "?" and PK stays Nothing.
		''' </summary>
		Public Class ValorListaValores
			Public Property Valor As Object
			Public Property PK As Object
			Public Sub New(obj As Objeto, r As DataRow)
				Me.Valor = Nothing
				Me.PK = Nothing
				If r.Table.Columns.Contains(obj.CampoAlias) Then
					Me.Valor = r(obj.CampoAlias)
					If obj.LovConPK Then Me.PK = r(r.Table.Columns.Count - 1)
				Else
					Me.Valor = "?"
				End If
			End Sub
		End Class

		Public Function LovActualizado() As Boolean
			Return _ValoresListaValores IsNot Nothing
		End Function

		Public Function ValoresListaValores() As IEnumerable(Of ValorListaValores)
			' Never triggers a load: yields an empty list when nothing is cached or the list of
			' values is not allowed.
			If _ValoresListaValores Is Nothing Or Not PermitirLOV Then Return New List(Of ValorListaValores) Else Return _ValoresListaValores
		End Function
		Public Function ListaValores() As IEnumerable(Of Object)
			' Loads when allowed and either refresh-every-time is on or nothing is cached; if the
			' load fails the cache stays Nothing and an empty array is returned.
			If PermitirLOV AndAlso (ActualizarLovCadaVez Or Not LovActualizado) Then Me.ActualizarLOV()
			Return ValoresListaValores.ToList.ConvertAll(Function(r) r.Valor).ToArray
		End Function

		Public Sub AnularLOV()
			_ValoresListaValores = Nothing
		End Sub

		''' <summary>
		''' The cache is cleared first, so on failure it stays empty. A query is built with this
		''' object, ordered by it, with the PK object appended as the last column, and run
		''' synchronously. On success, rows with a null value are dropped, the rest are sorted by
		''' value and wrapped.
		''' </summary>
		Public Function ActualizarLOV() As SydadexMensaje
			_ValoresListaValores = Nothing
			Dim Cq As Consulta = Catalogo.Consultas.NuevaConsulta()
			Cq.AgregarObjeto(Me)
			Cq.OrdenacionesConsulta.NuevaOrdenacion.ObjetoConsulta = Cq.ObjetosConsulta.First
			If LovConPK() Then Cq.AgregarObjeto(Me.ObjetoPk)

			Dim cntTablas = Me.Objetos.Catalogo.Tablas.Count
			Dim cntRel = Me.Catalogo.Relaciones.Count

			Dim tq = Cq.NuevaTareaQuery
			tq.EmpezarEjecucionSincrona()
			If tq.EsError Then
				Dim mb As New System.Text.StringBuilder
				mb.AppendLine(General.Cadena.Format("Ha ocurrido un error durante la preparación de la lista de valores de [{0}]", Nombre))
				mb.AppendLine()
				mb.AppendLine("Error: " & tq.Excepcion.Message)
				Return SydadexMensaje.Critico(mb.ToString)
			Else
				Dim resultados = (From r As DataRow In tq.DataTable.Rows Where Not r.IsNull(CampoAlias) Order By r(CampoAlias)).ToList
				_ValoresListaValores = (From r In resultados Select New ValorListaValores(Me, r)).ToList
				Return SydadexMensaje.Info("Se ha actualizado la lista de valores")
			End If
		End Function
		''' <summary>
		''' The interface flag maps straight to PermitirLOV.
		''' </summary>
		Property TieneListaValores As Boolean Implements Sql.IObjeto.HasListOfValues
			Get
				Return PermitirLOV
			End Get
			Set(value As Boolean)
				PermitirLOV = value
			End Set
		End Property

		Public Property PermitirLOV As Boolean
			Get
				' Both the stored flag and the dimension kind are needed, so setting true on an
				' indicator still reads false.
				Return MiMantenerLov And TipoObjeto = TiposObjetos.ObjetoDimension
			End Get
			Set(value As Boolean)
				MiMantenerLov = value
			End Set
		End Property
		Public Property ObjetoOrigen As Objeto
			Get
				' Resolved in the origin catalog's Objetos rather than with BuscarPrimo; Nothing
				' when the column is null or there is no origin catalog.
				If ObjetoRow.IsID_OBJETO_ORIGENNull Or Catalogo.CatalogoOrigen Is Nothing Then Return Nothing Else Return Catalogo.CatalogoOrigen.Objetos.BuscarObjeto(ObjetoRow.ID_OBJETO_ORIGEN)
			End Get
			Set(value As Objeto)
				If value Is Nothing Then ObjetoRow.SetID_OBJETO_ORIGENNull() Else ObjetoRow.ID_OBJETO_ORIGEN = value.Id()
			End Set
		End Property

		''' <summary>
		''' Pre-order depth-first list of every descendant, each child followed by its own subtree.
		''' </summary>
		Public Function TodosSubObjetos() As IEnumerable(Of Objeto)
			Dim res As New List(Of Objeto)
			For Each so In Me.SubObjetos()
				res.Add(so)
				res.AddRange(so.TodosSubObjetos)
			Next
			Return res
		End Function


		''' <summary>
		''' The kind is set first, so a former filter's stored SELECT is read instead of the empty
		''' string; e.g. "T.Importe" becomes "sum(T.Importe)", and a second call nests the sum.
		''' </summary>
		Public Sub ConvertirEnIndicador()
			TipoObjeto = TiposObjetos.ObjetoIndicador
			ClausulaSelect = Sydadex.Framework.General.Cadena.Format("sum({0})", ClausulaSelect)
			TipoDato = TiposDatoBNG.Numero
		End Sub

		Public Function BuscarCarpeta(carpeta As String) As Objeto
			' Direct children only, exact case-sensitive name and matching kind; the first match
			' or Nothing. The two functions below follow the same rule.
			Return (From p As Objeto In SubObjetos() Where p.Nombre = carpeta And p.TipoObjeto = TiposObjetos.ObjetoCarpeta).FirstOrDefault
		End Function

		Public Function BuscarIndicador(indicador As String) As Objeto
			Return (From p As Objeto In SubObjetos() Where p.Nombre = indicador And p.TipoObjeto = TiposObjetos.ObjetoIndicador).FirstOrDefault
		End Function

		Public Function BuscarDimension(dimension As String) As Objeto
			Return (From p As Objeto In SubObjetos() Where p.Nombre = dimension And p.TipoObjeto = TiposObjetos.ObjetoDimension).FirstOrDefault
		End Function

		Public Function IdentificadorProbable() As String
			' Removes "." and "|", e.g. "Ventas.Total" gives "VentasTotal", so "|" is only ever
			' the separator IdentificadorAlternativo inserts.
			Return Me.Nombre.Replace(".", "").Replace("|", "")
		End Function

		Public Function IdentificadorAlternativo() As String
			' "Parent|Child" under another object, or "|Child" at the top level.
			If ObjetoPadre() IsNot Nothing Then Return StringUtils.Format("{0}|{1}", ObjetoPadre.IdentificadorProbable, IdentificadorProbable) Else Return "|" & IdentificadorProbable()
		End Function

		Private MiIdentificador As String = Nothing
		''' <summary>
		''' Chosen case-insensitively against every other object in the catalog. The probable name
		''' is used if no other object shares it, the alternative if none of those sharing it has
		''' the same alternative, and otherwise the numeric ID as text. E.g. two "Importe" under
		''' "Ventas" and "Compras" become "Ventas|Importe" and "Compras|Importe". The result is
		''' cached until ResetCaches or the setter.
		''' </summary>
		Property Identificador As String Implements Sql.IObjeto.Identificador
			Get
				If MiIdentificador Is Nothing Then
					Dim Candidatos = (From p As Objeto In Me.Objetos.Catalogo.TodosObjetos Where Not p Is Me And p.IdentificadorProbable.ToUpperInvariant = Me.IdentificadorProbable.ToUpperInvariant).ToList
					If Candidatos.Count = 0 Then
						MiIdentificador = Me.IdentificadorProbable
					ElseIf (From p As Objeto In Candidatos Where p.IdentificadorAlternativo.ToUpperInvariant = Me.IdentificadorAlternativo.ToUpperInvariant).ToList.Count = 0 Then
						MiIdentificador = Me.IdentificadorAlternativo
					Else
						MiIdentificador = ID
					End If
				End If
				Return MiIdentificador
			End Get
			Set(value As String)
				MiIdentificador = value
			End Set
		End Property
		Public Function IdentificadorEncorchetado() As String
			Return Cadena.Format("[{0}]", Identificador)
		End Function

		Function AutoOrderBy() As Boolean
			Return ObjetoOrderBy Is Nothing
		End Function

		Function ObjetoOrdenacion() As Objeto
			Return ObjetoOrderBy
		End Function

		Function ObjetoOrdenacionEfectiva() As Objeto
			' Without an explicit ordering object the object orders by itself.
			Return If(ObjetoOrdenacion(), Me)
		End Function

		Public Function TablaPrincipal() As Tabla
			' The table from which every table of this object can be reached; SingleOrDefault
			' gives Nothing when none qualifies and throws when several do.
			Dim llegaATodas = Function(origen As Tabla, hasta As IEnumerable(Of Tabla)) hasta.ToList.TrueForAll(Function(t) origen.SePuedeLlegarA(t))
			Return (From t In Tablas() Where llegaATodas(t, Tablas())).ToList.SingleOrDefault
		End Function

		Public Overrides Sub MostrarAyuda()
			' Shows the trimmed description, or a notice asking for one when it is blank.
			Dim h = Me.Descripcion.Trim

			If String.IsNullOrEmpty(h) Then
				BoxBI.MensajeInfo(String.Format("No existe ninguna descripción asociada con el elemento '{0}'. Pida al administrador del catálogo que se actualice esta descripción.", Nombre))
			Else
				BoxBI.MensajeInfo(String.Format("{0}: {1}", Nombre, h))
			End If

		End Sub

		''' <summary>
		''' Moving or renaming changes the names that identifiers and table lookups depend on, so
		''' the container's precalculated tables are reset.
		''' </summary>
		Private Sub Yo_ElementoMovido(sender As Object, e As SydadexEmptyEventArgs) Handles Yo.ElementoMovido
			Me.Objetos.ResetTodasTablasPrecalculadas()
		End Sub

		Private Sub Yo_NombreCambiado(sender As Object, e As SydadexEmptyEventArgs) Handles Yo.NombreCambiado
			Me.Objetos.ResetTodasTablasPrecalculadas()
		End Sub

		Property Contenido As IEnumerable(Of IObjeto) Implements IObjeto.Contents
			Get
				' Direct child objects only, as a snapshot list typed as IObjeto.
				Return Me.SubObjetos.Select(Function(o) DirectCast(o, IObjeto)).ToList
			End Get
			Set(value As IEnumerable(Of IObjeto))
				Throw New NotImplementedException
			End Set
		End Property

		Private Property IObjeto_Formato As String Implements IObjeto.Formato
			Get
				Return Formato
			End Get
			Set(value As String)
				Formato = value
			End Set
		End Property
	End Class

End Namespace
