Imports Sydadex.BI.Core
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.SydadexService

Namespace Catalogos
    ''' <summary>
    ''' A catalog: the semantic layer over one server's database (tables, relations, sheets, objects) and the
    ''' queries made on it. Its row is one of BI_CATALOGOS; a cube (ES_CUBO) answers from the data set built by
    ''' its TareaCubo instead of the server.
    ''' </summary>
    <AttMetaClase(TiposBase.Catalogo, TiposBase.Catalogos)>
    Public NotInheritable Class Catalogo
        Inherits ClaseBase
        Implements Sydadex.Sql.ICatalogo

        Public Event ServidorCambiado As EventHandler
        Public Event OcultosCambiadosEvent As EventHandler
        Public Event MostrarEditorBIQLCambiado As EventHandler

        ''' <summary>
        ''' Tablas, Relaciones, Hojas, Objetos, ParametrosCatalogo, Acciones, Librerias, Databases,
        ''' Permisos and Consultas are read-only auto-properties. The constructor fills them through
        ''' their backing fields, each with this catalog as parent.
        ''' </summary>
        Public ReadOnly Property Tablas As Global.Sydadex.BI.Catalogos.Tablas
        Public ReadOnly Property Relaciones As Global.Sydadex.BI.Catalogos.Relaciones
        Public ReadOnly Property Hojas As Global.Sydadex.BI.Catalogos.Hojas
        Public ReadOnly Property Objetos As Global.Sydadex.BI.Catalogos.Objetos
        Public ReadOnly Property ParametrosCatalogo As Global.Sydadex.BI.Catalogos.ParametrosCatalogo
        Public ReadOnly Property Acciones As Global.Sydadex.BI.Catalogos.Acciones
        Public ReadOnly Property Librerias As Global.Sydadex.BI.Catalogos.Librerias
        Public ReadOnly Property Databases As Global.Sydadex.BI.Recursos.Databases
        Public ReadOnly Property Permisos As Global.Sydadex.BI.Aplicaciones.Permisos
        Public ReadOnly Property Consultas As Global.Sydadex.BI.Consultas.Consultas

        ''' <summary>Shows the hidden objects until it is set back to False.</summary>
        Public Property MostrarTemporalmenteObjetosOcultos As Boolean
        Public Property MostrarSoloDbPredeterminada As Boolean

        ''' <summary>
        ''' MyBase.New runs first so that the row and parent are in place before the child
        ''' collections, which receive Me, are created. Consultas is the only collection built with
        ''' a second argument.
        ''' </summary>
        Public Sub New(ByVal padre As ClaseBase, ByVal dr As DataRow)
            MyBase.New(padre, dr)
            _Tablas = New Global.Sydadex.BI.Catalogos.Tablas(Me)
            _Relaciones = New Global.Sydadex.BI.Catalogos.Relaciones(Me)
            _Hojas = New Global.Sydadex.BI.Catalogos.Hojas(Me)
            _Objetos = New Global.Sydadex.BI.Catalogos.Objetos(Me)
            _ParametrosCatalogo = New Global.Sydadex.BI.Catalogos.ParametrosCatalogo(Me)
            _Acciones = New Global.Sydadex.BI.Catalogos.Acciones(Me)
            _Librerias = New Global.Sydadex.BI.Catalogos.Librerias(Me)
            _Databases = New Global.Sydadex.BI.Recursos.Databases(Me)
            _Permisos = New Global.Sydadex.BI.Aplicaciones.Permisos(Me)
            _Consultas = New Global.Sydadex.BI.Consultas.Consultas(Me, True)
        End Sub

        ''' <summary>
        ''' The typed view of the row held by the base class. The cast throws if that row is not a
        ''' BI_CATALOGOSRow.
        ''' </summary>
        Friend Function CatalogoRow() As dsBingo.BI_CATALOGOSRow
            Return CType(DataRow(), dsBingo.BI_CATALOGOSRow)
        End Function

        ''' <summary>
        ''' Permissions are checked against the Permisos collection created in the constructor.
        ''' </summary>
        Protected Overrides Function PermisosDefinidos() As Global.Sydadex.BI.Aplicaciones.Permisos
            Return Permisos
        End Function

        ''' <summary>
        ''' Names of the eleven dataset tables that hold this catalog's content (tables, fields,
        ''' relations and their fields, sheets and their tables, objects, catalog parameters,
        ''' actions, parameters, libraries), handed to the base class.
        ''' </summary>
        Protected Overrides Function TablasPosponibles() As IEnumerable(Of String)
            Return {Repo.Ds.BI_TABLAS.TableName, Repo.Ds.BI_CAMPOS.TableName, Repo.Ds.BI_RELACIONES.TableName, Repo.Ds.BI_CAMPOS_EN_RELACIONES.TableName,
                    Repo.Ds.BI_HOJAS.TableName, Repo.Ds.BI_TABLAS_EN_HOJAS.TableName, Repo.Ds.BI_OBJETOS.TableName, Repo.Ds.BI_PARAMETROS_CATALOGO.TableName,
                    Repo.Ds.BI_ACCIONES.TableName, Repo.Ds.BI_PARAMETROS.TableName, Repo.Ds.BI_LIBRERIAS.TableName}
        End Function

        ''' <summary>
        ''' The only related item is the server, so the result is a single Nothing entry while no
        ''' server is set.
        ''' </summary>
        Public Overrides Function Relacionados() As IEnumerable(Of ClaseBase)
            Return {Servidor}
        End Function

#Region "Propiedades"

        ''' <summary>
        ''' Gives each catalog its own key, used by NombreArchivoCubo to name the cube file.
        ''' </summary>
        Public Function Guid() As String
            Return Repo.Guid(Id)
        End Function

        ''' <summary>
        ''' False when there is no parent; otherwise asks the parent, which must be a Catalogos
        ''' collection or the cast throws.
        ''' </summary>
        Public Function EsDeAplicacion() As Boolean
            Return Padre IsNot Nothing AndAlso CType(Padre, Global.Sydadex.BI.Catalogos.Catalogos).EsDeAplicacion
        End Function

        Public Property EsCubo As Boolean
            Get
                ' IsNull is checked first because the typed accessor cannot be read on DBNull, so
                ' a null ES_CUBO reads as False.
                Return Not CatalogoRow.IsNull("ES_CUBO") AndAlso CatalogoRow.ES_CUBO
            End Get
            Set(value As Boolean)
                CatalogoRow.ES_CUBO = value
            End Set
        End Property

        ''' <summary>The catalog that a cube or a copy is made from.</summary>
        Public Property CatalogoOrigen As Catalogo
            Get
                ' Nothing when no source id is stored. Otherwise the catalog is looked up by id on
                ' every read, not cached.
                If CatalogoRow.IsID_CATALOGO_ORIGENNull Then Return Nothing
                Return Repo.Catalogos.BuscaCatalogo(CatalogoRow.ID_CATALOGO_ORIGEN)
            End Get
            Set(value As Catalogo)
                If value Is Nothing Then CatalogoRow.SetID_CATALOGO_ORIGENNull() Else CatalogoRow.ID_CATALOGO_ORIGEN = value.Id
            End Set
        End Property

        Public Property Servidor As Global.Sydadex.BI.Recursos.Servidor
            Get
                ' The server is not cached: each read searches the servers of every technology for
                ' the stored id, and an id that matches none gives Nothing.
                If CatalogoRow.IsID_SERVIDORNull Then Return Nothing
                Dim id = CatalogoRow.ID_SERVIDOR
                Return Repo.Tecnologias.SelectMany(Function(t) t.Servidores).FirstOrDefault(Function(s) s.Id = id)
            End Get
            Set(value As Global.Sydadex.BI.Recursos.Servidor)
                If value Is Nothing Then CatalogoRow.SetID_SERVIDORNull() Else CatalogoRow.ID_SERVIDOR = value.Id
                ' Raised after every assignment, including Nothing or the same server again.
                RaiseEvent ServidorCambiado(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' Nothing when no server is set. Ansi92 and AdmiteWith below rely on this to answer False.
        ''' </summary>
        Public Function TecnologiaActiva() As Global.Sydadex.BI.Recursos.Tecnologia
            Return Servidor?.Tecnologia
        End Function

        ''' <summary>
        ''' Calls TecnologiaActiva twice, so the server search runs twice per call.
        ''' </summary>
        Public Function Ansi92() As Boolean
            Return TecnologiaActiva() IsNot Nothing AndAlso TecnologiaActiva.Ansi92
        End Function

        Public Function AdmiteWith() As Boolean
            Return TecnologiaActiva() IsNot Nothing AndAlso TecnologiaActiva.AdmiteWith
        End Function

        Public Property Propietario As Usuario
            Get
                ' Nothing while the owner column is null or before Repo.Usuarios exists, so the
                ' getter also works before users are loaded.
                If CatalogoRow.IsID_PROPIETARIONull OrElse Repo.Usuarios Is Nothing Then Return Nothing
                Dim id = CatalogoRow.ID_PROPIETARIO
                Return Repo.Usuarios.TodosLosUsuarios.FirstOrDefault(Function(u) u.Id = id)
            End Get
            Set(value As Usuario)
                If value Is Nothing Then CatalogoRow.SetID_PROPIETARIONull() Else CatalogoRow.ID_PROPIETARIO = value.Id
            End Set
        End Property

        ''' <summary>Wildcard patterns (as StringUtils.MatchWildCards takes them) of the databases listed; "*" when unset.</summary>
        Public Property FiltroDatabases As String
            Get
                ' Blank or whitespace-only text reads as "*", otherwise the stored text is
                ' returned untrimmed. Since the setter stores values as given, setting "" reads
                ' back "*".
                Return If(CatalogoRow.IsNull("FILTRO_DATABASES") OrElse CatalogoRow.FILTRO_DATABASES.Trim = "", "*", CatalogoRow.FILTRO_DATABASES)
            End Get
            Set(value As String)
                CatalogoRow.FILTRO_DATABASES = value
            End Set
        End Property

        ''' <summary>Wildcard patterns of the tables listed; "*" when unset.</summary>
        Public Property ExpressionTablasVisibles As String
            Get
                ' Same rule as FiltroDatabases, for FILTRO_TABLAS.
                Return If(CatalogoRow.IsNull("FILTRO_TABLAS") OrElse CatalogoRow.FILTRO_TABLAS.Trim = "", "*", CatalogoRow.FILTRO_TABLAS)
            End Get
            Set(value As String)
                CatalogoRow.FILTRO_TABLAS = value
            End Set
        End Property

        Public Property Timeout As Integer
            Get
                ' A null TIMEOUT reads as 0. MaxNumRegistros below reads a null the same way.
                Return If(CatalogoRow.IsNull("TIMEOUT"), 0, CatalogoRow.TIMEOUT)
            End Get
            Set(value As Integer)
                CatalogoRow.TIMEOUT = value
            End Set
        End Property

        Public Property MaxNumRegistros As Integer
            Get
                Return If(CatalogoRow.IsNull("MAX_NUM_REGISTROS"), 0, CatalogoRow.MAX_NUM_REGISTROS)
            End Get
            Set(value As Integer)
                CatalogoRow.MAX_NUM_REGISTROS = value
            End Set
        End Property

        ''' <summary>
        ''' Backed by the MOSTRAR_EDITOR_BIQL column. A null reads as False, and the setter raises
        ''' MostrarEditorBIQLCambiado on every assignment.
        ''' </summary>
        Public Property MostrarEditorBSQL As Boolean
            Get
                Return Not CatalogoRow.IsNull("MOSTRAR_EDITOR_BIQL") AndAlso CatalogoRow.MOSTRAR_EDITOR_BIQL
            End Get
            Set(value As Boolean)
                CatalogoRow.MOSTRAR_EDITOR_BIQL = value
                RaiseEvent MostrarEditorBIQLCambiado(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property UbicacionCubo As TiposUbicacionCubo
            Get
                Dim u As TiposUbicacionCubo
                ' The location is stored as the enum's name. A null or unparsable value reads as
                ' NoGuardar, which GuardarCubo treats as "do not keep". Enum.TryParse also accepts
                ' a numeric string.
                Return If(Not CatalogoRow.IsNull("UBICACION_CUBO") AndAlso [Enum].TryParse(CatalogoRow.UBICACION_CUBO, u), u, TiposUbicacionCubo.NoGuardar)
            End Get
            Set(value As TiposUbicacionCubo)
                ' Writes the member name, e.g. EnSolucion is stored as "EnSolucion", which the
                ' getter parses back.
                CatalogoRow.UBICACION_CUBO = value.ToString
            End Set
        End Property

        ''' <summary>
        ''' Matches the table's full name, not its alias, against the table filter.
        ''' </summary>
        Public Function TablaVisible(ByVal t As DralaZa.TablaRealInfo) As Boolean
            Return StringUtils.MatchWildCards(ExpressionTablasVisibles, t.NombreCompleto)
        End Function

        ''' <summary>
        ''' Only raises OcultosCambiadosEvent. Callers invoke it after changing what is hidden so
        ''' listeners can refresh.
        ''' </summary>
        Public Sub OcultosCambiados()
            RaiseEvent OcultosCambiadosEvent(Me, EventArgs.Empty)
        End Sub

#End Region

        ''' <summary>
        ''' ICatalogo exposes the catalog's Nombre as its Name.
        ''' </summary>
        Private ReadOnly Property ICatalogo_Name As String Implements Sydadex.Sql.ICatalogo.Name
            Get
                Return Nombre
            End Get
        End Property

        Private ReadOnly Property ICatalogo_Relaciones As IEnumerable(Of Sydadex.Sql.IRelacion) Implements Sydadex.Sql.ICatalogo.Relaciones
            Get
                ' Each read builds a new list, so later changes to Relaciones do not show in a
                ' list already returned. The cast throws if an element does not implement
                ' IRelacion.
                Return Relaciones.Cast(Of Sydadex.Sql.IRelacion).ToList
            End Get
        End Property

#Region "Contenido"

        Public Function TodosObjetos() As IEnumerable(Of Objeto)
            Return Objetos.TodosLosObjetos
        End Function

        ''' <summary>The catalog's tables whose alias the text names, e.g. the tables used by a WHERE clause.</summary>
        Public Function TablasEn(ByVal texto As String) As IEnumerable(Of Tabla)
            ' Null or empty text yields an empty list rather than matching anything.
            If String.IsNullOrEmpty(texto) Then Return New List(Of Tabla)
            ' Both text and alias are upper-cased invariantly, so the match ignores case.
            Dim t = texto.ToUpperInvariant
            ' The alias must start the text or follow a character other than A–Z, 0–9 or _, and be
            ' followed by a dot. For alias C in "where c.id=1 and xc.x=2", "C." after the space
            ' matches while "XC." does not. Tables without an alias are skipped.
            Return Tablas.Hijos.Cast(Of Tabla).Where(Function(tb) Not String.IsNullOrEmpty(tb.NombreAlias) AndAlso
                System.Text.RegularExpressions.Regex.IsMatch(t, "(^|[^A-Z0-9_])" & System.Text.RegularExpressions.Regex.Escape(tb.NombreAlias.ToUpperInvariant) & "\.")).ToList
        End Function

#End Region

#Region "Ejecución"

        ''' <summary>The cube's data in memory: Nothing until it is calculated (a TareaCubo run) or read back by TratarRecargarCubo.</summary>
        Public Property Cubo As Global.Sydadex.BI.Consultas.TareaCubo
            Get
                Return _Cubo
            End Get
            Set(value As Global.Sydadex.BI.Consultas.TareaCubo)
                ' Setting Nothing only clears the field; TareaUltimaEjecucionCubo and any stored
                ' cube are left as they were. A non-Nothing value is recorded as the last run and
                ' persisted at once.
                _Cubo = value
                If value IsNot Nothing Then
                    TareaUltimaEjecucionCubo = value
                    GuardarCubo()
                End If
            End Set
        End Property
        Private _Cubo As Global.Sydadex.BI.Consultas.TareaCubo

        ''' <summary>
        ''' Set both by the Cubo setter and by TratarRecargarCubo, so it keeps the last cube even
        ''' after Cubo is cleared.
        ''' </summary>
        Public Property TareaUltimaEjecucionCubo As Global.Sydadex.BI.Consultas.TareaCubo

        ''' <summary>
        ''' The Guid-based name gives each catalog a separate file in isolated storage.
        ''' </summary>
        Private Function NombreArchivoCubo() As String
            Return Guid() & ".cubo"
        End Function

        ''' <summary>Keeps the calculated cube where UbicacionCubo says: in the solution (column CUBO) or in isolated storage.</summary>
        Private Sub GuardarCubo()
            ' Nothing is written when there is no data set or the location is NoGuardar.
            If _Cubo?.ds Is Nothing OrElse UbicacionCubo = TiposUbicacionCubo.NoGuardar Then Exit Sub
            Using sw As New IO.StringWriter
                ' The schema is written with the data so that ReadSchema in TratarRecargarCubo can
                ' rebuild the same tables and column types.
                _Cubo.ds.WriteXml(sw, XmlWriteMode.WriteSchema)
                ' The XML is zipped, then encrypted. TratarRecargarCubo undoes this in reverse
                ' order: decrypt, then unzip.
                Dim datos = Sydadex.Framework.Seguridad.Criptografia.EncriptaBytes(Sydadex.Framework.Seguridad.Criptografia.Zip(sw.ToString))
                If UbicacionCubo = TiposUbicacionCubo.EnSolucion Then
                    CatalogoRow.CUBO = datos
                Else
                    Using iso = IO.IsolatedStorage.IsolatedStorageFile.GetUserStoreForAssembly,
                          f As New IO.StreamWriter(New IO.IsolatedStorage.IsolatedStorageFileStream(NombreArchivoCubo, IO.FileMode.Create, iso))
                        f.Write(datos)
                    End Using
                End If
            End Using
        End Sub

        ''' <summary>Reads back the cube kept by an earlier session, when there is one; Cubo stays Nothing otherwise.</summary>
        Public Sub TratarRecargarCubo()
            Dim datos As String = Nothing
            ' With EnSolucion but a null CUBO column, datos stays Nothing and the method exits
            ' below.
            If UbicacionCubo = TiposUbicacionCubo.EnSolucion AndAlso Not CatalogoRow.IsNull("CUBO") Then
                datos = CatalogoRow.CUBO
            ElseIf UbicacionCubo = TiposUbicacionCubo.EnIsoStore Then
                Using iso = IO.IsolatedStorage.IsolatedStorageFile.GetUserStoreForAssembly
                    If iso.FileExists(NombreArchivoCubo) Then
                        Using f As New IO.StreamReader(New IO.IsolatedStorage.IsolatedStorageFileStream(NombreArchivoCubo, IO.FileMode.Open, iso))
                            datos = f.ReadToEnd
                        End Using
                    End If
                End Using
            End If
            ' When nothing is found, _Cubo and TareaUltimaEjecucionCubo keep their current values.
            If String.IsNullOrEmpty(datos) Then Exit Sub
            Dim ds As New DataSet
            Using sr As New IO.StringReader(Sydadex.Framework.Seguridad.Criptografia.UnZip(Sydadex.Framework.Seguridad.Criptografia.DesencriptaBytes(datos)))
                ds.ReadXml(sr, XmlReadMode.ReadSchema)
            End Using
            ' Assigns the field rather than the Cubo property, so the data just read is not
            ' encrypted and written back again.
            _Cubo = New Global.Sydadex.BI.Consultas.TareaCubo(Me, ds)
            TareaUltimaEjecucionCubo = _Cubo
        End Sub

        ''' <summary>
        ''' Cached query returned by ConsultaCubo, rebuilt only when the check there fails.
        ''' </summary>
        Private _ConsultaCubo As Global.Sydadex.BI.Consultas.Consulta

        ''' <summary>The object of this cube that each column of its query (ConsultaCubo) fills.</summary>
        Friend ReadOnly ObjetosDelCubo As New Dictionary(Of Global.Sydadex.BI.Consultas.ObjetoConsulta, Objeto)

        ''' <summary>
        ''' The query that a cube's data come from: on its source catalog, one column for each object of the cube
        ''' (folders and filters aside) that reads the object it was copied from. It is made again when the cube's
        ''' objects change; Nothing while the cube has no source catalog.
        ''' </summary>
        Public Function ConsultaCubo() As Global.Sydadex.BI.Consultas.Consulta
            If CatalogoOrigen Is Nothing Then Return Nothing
            ' Only objects copied from a source object become columns; folders and filters are
            ' excluded.
            Dim objetos = TodosObjetos().Where(Function(o) o.ObjetoOrigen IsNot Nothing AndAlso Not o.EsCarpeta AndAlso Not o.EsFiltro).ToList
            ' Rebuilds when there is no query yet, the source catalog changed, or the current
            ' objects differ from the mapped ones in content or sequence. For example, adding
            ' object C to a cube with A and B gives A, B, C against A, B, so a new query is made.
            If _ConsultaCubo Is Nothing OrElse _ConsultaCubo.Catalogo IsNot CatalogoOrigen OrElse Not ObjetosDelCubo.Values.SequenceEqual(objetos) Then
                ' Cleared first so that no key from the previous query stays mapped.
                ObjetosDelCubo.Clear()
                _ConsultaCubo = CatalogoOrigen.Consultas.NuevaConsulta()
                For Each o In objetos
                    ' Each column reads the source object, and the new column is mapped back to
                    ' the cube's own object.
                    ObjetosDelCubo.Add(_ConsultaCubo.ObjetosConsulta.NuevoObjetoConsulta(o.ObjetoOrigen), o)
                Next
            End If
            Return _ConsultaCubo
        End Function

        Public Function ParseSingleSelect(ByVal sql As String, ByVal nombreResultado As String) As Sydadex.Sql.ISql
            ' A new parsing context is built on this catalog for each call. CompilaSelect uses the
            ' overload without a result name.
            Return New Sydadex.Sql.Context(Me).ParseSingleSelect(sql, nombreResultado)
        End Function

        Public Function CompilaSelect(ByVal sql As String) As Sydadex.Sql.SelectStm
            Return New Sydadex.Sql.Context(Me).ParseSingleSelect(sql)
        End Function

        Public Function ExecuteQuery(ByVal sql As String) As DataTable
            ' Needs Servidor to be set. This overload passes no row or time limits, while the next
            ' passes them explicitly instead of using the MaxNumRegistros and Timeout properties.
            Return Servidor.EjecutarConsulta(sql)
        End Function

        Public Function ExecuteQuery(ByVal sql As String, ByVal maxRegistros As Integer, ByVal segundosTimeout As Integer) As DataTable
            Return Servidor.EjecutarConsulta(sql, maxRegistros, segundosTimeout)
        End Function

        Public Function ExecuteNonQuery(ByVal sql As String) As Integer
            ' Runs through the server's schema connection rather than EjecutarConsulta.
            Return Servidor.ConexionEsquema.ExecuteNonQuery(sql)
        End Function

        ''' <summary>A value written as a literal of the catalog's SQL: quoted text, invariant numbers, dates in the technology's format.</summary>
        Public Function ValorSQL(ByVal valor As Object, ByVal tipo As TiposDatoBNG) As String
            ' Nothing and DBNull both become the unquoted keyword NULL, whatever the type.
            If valor Is Nothing OrElse valor Is DBNull.Value Then Return "NULL"
            ' Invariant culture keeps a Double 1.5 as "1.5" regardless of the user's locale.
            Dim texto = Convert.ToString(valor, Globalization.CultureInfo.InvariantCulture)
            Select Case tipo
                Case TiposDatoBNG.Numero
                    ' Numbers are unquoted. Only string input has commas turned into dots, so
                    ' "1,5" becomes 1.5.
                    Return If(TypeOf valor Is String, texto.Replace(",", "."), texto)
                Case TiposDatoBNG.Booleano
                    ' "true" in any case or "1" becomes 1, and any other text, including "yes",
                    ' becomes 0.
                    Return If(texto.Trim.ToUpperInvariant = "TRUE" Or texto.Trim = "1", "1", "0")
                Case TiposDatoBNG.Fecha
                    Dim f As Date
                    If TypeOf valor Is Date Then
                        f = CDate(valor)
                    ElseIf Not Date.TryParse(texto, f) Then
                        Return "'" & texto.Replace("'", "''") & "'"
                    End If
                    ' The technology's format has a [[FECHA]] placeholder. Without a technology or
                    ' a format, the date is simply quoted. Only yyyy-MM-dd is written, so any time
                    ' part is dropped.
                    Dim formato = If(TecnologiaActiva()?.FormatoFecha, "'[[FECHA]]'")
                    Return formato.Replace("[[FECHA]]", f.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))
                Case Else
                    ' Other types are quoted with single quotes doubled, e.g. it's becomes
                    ' 'it''s'.
                    Return "'" & texto.Replace("'", "''") & "'"
            End Select
        End Function

        Public Function ExpresionSQL(ByVal valor As Object, ByVal tipo As TiposDatoBNG) As String
            ' Gives the same result as ValorSQL, under a second name.
            Return ValorSQL(valor, tipo)
        End Function

        Public Function ExpresionesSQL(ByVal valores As IEnumerable(Of String), ByVal tipo As TiposDatoBNG) As String
            ' Builds an IN-style list, e.g. Numero values "1" and "2,5" give (1,2.5). An empty
            ' sequence gives "()".
            Return "(" & String.Join(",", valores.Select(Function(v) ExpresionSQL(v, tipo))) & ")"
        End Function

#End Region

#Region "Iconos"

        Public Shared Function IcoTabla16() As Bitmap
            Return Tabla.IcoTabla16
        End Function

        Public Shared Function IcoCampo16() As Bitmap
            Return Campo.IcoCampo16
        End Function

        Public Shared Function IcoCheckVerde16() As Bitmap
            Return Repositorio.Repo.IcoOK16
        End Function

        ''' <summary>
        ''' IcoActualizar16 and IcoServidorDatabase16 both return the repository's generic icon.
        ''' </summary>
        Public Shared Function IcoActualizar16() As Bitmap
            Return Repositorio.Repo.IcoGenerico16
        End Function

        Public Shared Function IcoServidorDatabase16() As Bitmap
            Return Repositorio.Repo.IcoGenerico16
        End Function

#End Region

    End Class
End Namespace
