' Wraps one row of the BI_TABLAS dataset as a catalog table: a physical or derived source that the
' SQL layer sees through ITabla. Every property reads or writes that typed row, and the table,
' field and time-field links are stored as ids and resolved through BuscarPrimo. A table reaches
' the rest of the catalog through its parent Tablas. From there it finds the relations, sheets and
' objects that reference it by identity, and the live database metadata it checks its fields
' against. SincronizarCampos imports and reorders fields from the database and then calls
' VerificarCampos, which sets Estado. Estado in turn drives the icon.
Imports System.Collections.Generic
Imports System.Data
Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports Sydadex.BI.SydadexService.dsBingo
Imports Sydadex.BI.Core
Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Repositorio
Imports Sydadex.Framework
Imports Sydadex.Framework.General

Namespace Catalogos


    ''' <summary>
    ''' Catalog node for a table. Its state lives in the underlying BI_TABLAS row, and its fields
    ''' live in the Campos child collection created by the constructor.
    ''' </summary>
    <AttMetaClase(TiposBase.Tabla, TiposBase.Tablas)>
    Public NotInheritable Class Tabla
        Inherits ClaseBase
        Implements Sydadex.Sql.ITabla

        ''' <summary>
        ''' Shared across all instances and decoded on first use by IcoTabla16.
        ''' </summary>
        Private Shared _IcoTabla16 As Bitmap
        Private _Campos As Campos

        ''' <summary>
        ''' Raised only through RaiseNuevaRelacionConOrigenAqui, with the new relation wrapped in
        ''' SydadexRelacionEventArgs.
        ''' </summary>
        Public Event NuevaRelacionConOrigenAqui As EventHandler(Of SydadexRelacionEventArgs)

        ''' <summary>
        ''' Casts the parent node to Tablas, so a table must be constructed with a Tablas parent.
        ''' </summary>
        Public Shadows Function Tablas() As Tablas
            Return DirectCast(Padre(), Tablas)
        End Function

        Public Shadows Function Catalogo() As Catalogo
            Return Tablas.Catalogo
        End Function

        ''' <summary>
        ''' Stored as ID_TABLA_DETALLE. In each linked-table and linked-field getter, assigning to
        ''' the property name sets the return value, so a null column yields Nothing and otherwise
        ''' the id is resolved with BuscarPrimo against the named dataset table.
        ''' </summary>
        Public Property TablaDetalle As Tabla
            Get
                If Not TablaRow.IsID_TABLA_DETALLENull Then
                    TablaDetalle = BuscarPrimo(TablaRow.ID_TABLA_DETALLE, Repo.Ds.BI_TABLAS)
                Else
                    TablaDetalle = Nothing
                End If
            End Get
            Set(value As Tabla)
                ' Nothing clears the link by writing DBNull; any other table is stored only by its
                ' Id.
                If value Is Nothing Then
                    TablaRow.SetID_TABLA_DETALLENull()
                Else
                    TablaRow.ID_TABLA_DETALLE = value.Id
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same id-backed pattern as TablaDetalle. The three additional tables feed
        ''' TablasAdicionales.
        ''' </summary>
        Public Property TablaAdicional1 As Tabla
            Get
                If Not TablaRow.IsID_TABLA_ADICIONAL1Null Then
                    TablaAdicional1 = BuscarPrimo(TablaRow.ID_TABLA_ADICIONAL1, Repo.Ds.BI_TABLAS)
                Else
                    TablaAdicional1 = Nothing
                End If
            End Get
            Set(value As Tabla)
                If value Is Nothing Then
                    TablaRow.SetID_TABLA_ADICIONAL1Null()
                Else
                    TablaRow.ID_TABLA_ADICIONAL1 = value.Id
                End If
            End Set
        End Property

        Public Property TablaAdicional2 As Tabla
            Get
                If Not TablaRow.IsID_TABLA_ADICIONAL2Null Then
                    TablaAdicional2 = BuscarPrimo(TablaRow.ID_TABLA_ADICIONAL2, Repo.Ds.BI_TABLAS)
                Else
                    TablaAdicional2 = Nothing
                End If
            End Get
            Set(value As Tabla)
                If value Is Nothing Then
                    TablaRow.SetID_TABLA_ADICIONAL2Null()
                Else
                    TablaRow.ID_TABLA_ADICIONAL2 = value.Id
                End If
            End Set
        End Property

        Public Property TablaAdicional3 As Tabla
            Get
                If Not TablaRow.IsID_TABLA_ADICIONAL3Null Then
                    TablaAdicional3 = BuscarPrimo(TablaRow.ID_TABLA_ADICIONAL3, Repo.Ds.BI_TABLAS)
                Else
                    TablaAdicional3 = Nothing
                End If
            End Get
            Set(value As Tabla)
                If value Is Nothing Then
                    TablaRow.SetID_TABLA_ADICIONAL3Null()
                Else
                    TablaRow.ID_TABLA_ADICIONAL3 = value.Id
                End If
            End Set
        End Property

        ''' <summary>
        ''' Time-field links resolve against BI_CAMPOS rather than BI_TABLAS, and the ITabla
        ''' wrappers below expose them by name.
        ''' </summary>
        Public Property CampoYear As Campo
            Get
                If Not TablaRow.IsID_CAMPO_YEARNull Then
                    CampoYear = BuscarPrimo(TablaRow.ID_CAMPO_YEAR, Repo.Ds.BI_CAMPOS)
                Else
                    CampoYear = Nothing
                End If
            End Get
            Set(value As Campo)
                If value Is Nothing Then
                    TablaRow.SetID_CAMPO_YEARNull()
                Else
                    TablaRow.ID_CAMPO_YEAR = value.Id
                End If
            End Set
        End Property

        Public Property CampoQuarter As Campo
            Get
                If Not TablaRow.IsID_CAMPO_QUARTERNull Then
                    CampoQuarter = BuscarPrimo(TablaRow.ID_CAMPO_QUARTER, Repo.Ds.BI_CAMPOS)
                Else
                    CampoQuarter = Nothing
                End If
            End Get
            Set(value As Campo)
                If value Is Nothing Then
                    TablaRow.SetID_CAMPO_QUARTERNull()
                Else
                    TablaRow.ID_CAMPO_QUARTER = value.Id
                End If
            End Set
        End Property

        Public Property CampoMonth As Campo
            Get
                If Not TablaRow.IsID_CAMPO_MONTHNull Then
                    CampoMonth = BuscarPrimo(TablaRow.ID_CAMPO_MONTH, Repo.Ds.BI_CAMPOS)
                Else
                    CampoMonth = Nothing
                End If
            End Get
            Set(value As Campo)
                If value Is Nothing Then
                    TablaRow.SetID_CAMPO_MONTHNull()
                Else
                    TablaRow.ID_CAMPO_MONTH = value.Id
                End If
            End Set
        End Property

        ''' <summary>
        ''' Typed view of the base DataRow that backs every persisted property of this class.
        ''' </summary>
        Friend Function TablaRow() As BI_TABLASRow
            Return DirectCast(DataRow(), BI_TABLASRow)
        End Function


        Private Property MiNombreAlias As String
            Get
                Return TablaRow.NOMBRE_ALIAS
            End Get
            Set(value As String)
                TablaRow.NOMBRE_ALIAS = value
            End Set
        End Property

        ''' <summary>
        ''' Setting the database, owner, table name or alias calls NombreCambiado_Click, because
        ''' each of them feeds the displayed Nombre and NombreCompleto.
        ''' </summary>
        Public Property BaseDeDatos As String
            Get
                Return (TablaRow.BASE_DE_DATOS)
            End Get
            Set(value As String)
                TablaRow.BASE_DE_DATOS = value
                NombreCambiado_Click()
            End Set
        End Property

        Public Property Propietario As String
            Get
                Return (TablaRow.PROPIETARIO)
            End Get
            Set(value As String)
                TablaRow.PROPIETARIO = value
                NombreCambiado_Click()
            End Set
        End Property

        Private Property MiNombreTabla As String
            Get
                Return TablaRow.NOMBRE_TABLA
            End Get
            Set(value As String)
                TablaRow.NOMBRE_TABLA = value
            End Set
        End Property

        Public Property ClausulaWhere As String
            Get
                Return (TablaRow.CLAUSULA_WHERE)
            End Get
            Set(value As String)
                TablaRow.CLAUSULA_WHERE = value
            End Set
        End Property

        ''' <summary>
        ''' The date getters return Nothing for a null column, which for DateTime means
        ''' DateTime.MinValue rather than a null reference.
        ''' </summary>
        Public Property FechaCreacion As DateTime
            Get
                If TablaRow.IsFECHA_CREACIONNull Then
                    Return Nothing
                Else
                    Return TablaRow.FECHA_CREACION
                End If
            End Get
            Set(value As DateTime)
                TablaRow.FECHA_CREACION = value
            End Set
        End Property

        Public Property FechaModificacion As DateTime
            Get
                If TablaRow.IsFECHA_MODIFICACIONNull Then
                    Return Nothing
                Else
                    Return TablaRow.FECHA_MODIFICACION
                End If
            End Get
            Set(value As DateTime)
                TablaRow.FECHA_MODIFICACION = value
            End Set
        End Property

        Public Property EsVista As Boolean
            Get
                Return (TablaRow.ES_VISTA)
            End Get
            Set(value As Boolean)
                TablaRow.ES_VISTA = value
            End Set
        End Property

        ''' <summary>
        ''' ESTADO is stored as the enum member's name. A name that is unknown, or that does not
        ''' exactly match a member name, falls back to Correcta. For example "NoExiste" parses to
        ''' that member, while "" yields Correcta.
        ''' </summary>
        Public Property Estado As TiposEstadoTabla
            Get
                Dim t = GetType(TiposEstadoTabla)
                If System.Enum.GetNames(t).Contains(TablaRow.ESTADO) Then
                    Return CInt(System.Enum.Parse(t, TablaRow.ESTADO))
                Else
                    Return TiposEstadoTabla.Correcta
                End If
            End Get
            Set(value As TiposEstadoTabla)
                ' Writing the state refreshes the icon immediately, so IconoElemento reflects it.
                TablaRow.ESTADO = value.ToString()
                ActualizarIcono()
            End Set
        End Property

        Private Property MiNumeroRegistros As Integer
            Get
                Return (TablaRow.NUMERO_REGISTROS)
            End Get
            Set(value As Integer)
                TablaRow.NUMERO_REGISTROS = value
            End Set
        End Property

        Public Property SqlLibre As String
            Get
                Return (TablaRow.SQL_LIBRE)
            End Get
            Set(value As String)
                TablaRow.SQL_LIBRE = value
            End Set
        End Property

        Public Property EsTablaDerivada As Boolean
            Get
                Return (TablaRow.ES_TABLA_DERIVADA)
            End Get
            Set(value As Boolean)
                TablaRow.ES_TABLA_DERIVADA = value
            End Set
        End Property

        Public Property FechaComprobacion As DateTime
            Get
                If TablaRow.IsFECHA_COMPROBACIONNull Then
                    Return Nothing
                Else
                    Return TablaRow.FECHA_COMPROBACION
                End If
            End Get
            Set(value As DateTime)
                TablaRow.FECHA_COMPROBACION = value
            End Set
        End Property

        Public Property EsTablaTiempo As Boolean
            Get
                Return TablaRow.ES_TABLA_TIEMPO
            End Get
            Set(value As Boolean)
                TablaRow.ES_TABLA_TIEMPO = value
            End Set
        End Property

        Public Property CamposOrderBy As String
            Get
                Return TablaRow.CAMPOS_ORDER_BY
            End Get
            Set(value As String)
                TablaRow.CAMPOS_ORDER_BY = value
            End Set
        End Property


        Public Overrides Function IconoPredeterminado() As Bitmap
            Return IcoTabla16()
        End Function


        ''' <summary>
        ''' Lazily decodes the embedded base64 image once and caches it in the shared field. Later
        ''' calls return the same Bitmap instance.
        ''' </summary>
        Public Shared Function IcoTabla16() As Bitmap
            If _IcoTabla16 Is Nothing Then
                Dim imagen As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAGNJREFUOE9jYKAGaGtr+08uBtsP0nzgwAGSMEgPCwvLfxQDGBgagAL/gRgbzcAA0wCisRpAqjewuID4EMXhBUh4IGNYGGETG3UB1nRAhVgg1giMaCQ1EaEYAIpPcjGxLsapDgCRkE5l0J2BMgAAAABJRU5ErkJgggAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA=="
                Using stream As New MemoryStream(Convert.FromBase64String(imagen))
                    ' Copying into a new Bitmap detaches the image from the MemoryStream, since
                    ' GDI+ images made with FromStream need their stream to stay open and this one
                    ' is disposed by the Using block.
                    _IcoTabla16 = New Bitmap(Image.FromStream(stream))
                End Using
            End If
            Return _IcoTabla16
        End Function

        Public Property Campos As Campos
            Get
                Return _Campos
            End Get
            Set(value As Campos)
                _Campos = value
            End Set
        End Property

        ''' <summary>
        ''' Lets other catalog classes in the assembly raise this table's event when a relation
        ''' starting here is created.
        ''' </summary>
        Friend Sub RaiseNuevaRelacionConOrigenAqui(r As Relacion)
            RaiseEvent NuevaRelacionConOrigenAqui(Me, New SydadexRelacionEventArgs(r))
        End Sub

#Region "INTERFAZ ITABLA"
#Disable Warning BC42105 ' Las funciones no pueden convertir valores Sub para devolver valores
#Disable Warning BC42106 ' Las funciones no pueden convertir valores de operador para devolver valores
        ''' <summary>
        ''' Exposes the field names in collection order as a materialized list; assigning through
        ''' the interface throws.
        ''' </summary>
        Private Property ITablaCampos As IEnumerable(Of String) Implements Sql.ITabla.Campos
            Get
                Return (From c In Campos Select c.Nombre).ToList()
            End Get
            Set(value As IEnumerable(Of String))
                Throw New NotImplementedException
            End Set
        End Property

        ''' <summary>
        ''' Returns the concrete TablaDetalle typed as ITabla, or Nothing when it is unset.
        ''' </summary>
        Private Property ITablaTablaDetalle As Sql.ITabla Implements Sql.ITabla.TablaDetalle
            Get
                Return TablaDetalle
            End Get
            Set(value As Sql.ITabla)
                Throw New NotImplementedException
            End Set
        End Property
#Enable Warning BC42105 ' Las funciones no pueden convertir valores Sub para devolver valores
#Enable Warning BC42106 ' Las funciones no pueden convertir valores de operador para devolver valores
#End Region

        Friend Function Servidor() As Servidor
            Return Catalogo.Servidor
        End Function

        ''' <summary>
        ''' True as soon as any field is flagged EsPK. A table with no fields returns False.
        ''' </summary>
        Public Function TienePK() As Boolean
            For Each c As Campo In Campos
                If c.EsPK Then Return True
            Next
            Return False
        End Function


        ''' <summary>
        ''' Campos is created after the base constructor runs, so it is still Nothing during base
        ''' initialization.
        ''' </summary>
        Public Sub New(ByVal padre As Tablas, ByVal dr As System.Data.DataRow)
            MyBase.New(padre, dr)
            Campos = New Campos(Me)
        End Sub

        'ESTO MIENTRAS NO ME PERMITAN IMPLEMENTAR EL PROPIETARIO CON UNA CLAVE ÚNICA
        Public Property Esquema As String
            Get
                ' Reading Esquema normalizes a null owner to an empty string by writing through
                ' Propietario. That write also triggers NombreCambiado_Click, so this getter can
                ' have side effects.
                If Propietario Is Nothing Then Propietario = String.Empty
                Return Propietario
            End Get
            Set(value As String)
                Propietario = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when the catalog has no server; otherwise it looks up the database named by
        ''' NombreDatabaseReal in the catalog's database list.
        ''' </summary>
        Public Function DatabaseReal() As DatabaseReal
            If Servidor() Is Nothing Then Return Nothing
            Return Catalogo.Databases.BuscaBaseDatos(NombreDatabaseReal)
        End Function

        ''' <summary>
        ''' Finds the live table by Esquema and NombreTabla, so renaming either one changes what is
        ''' found.
        ''' </summary>
        Public Function TablaReal() As TablaReal
            Dim db = DatabaseReal()
            If db Is Nothing Then Return Nothing
            Return db.BuscarTabla(Esquema, NombreTabla)
        End Function

        ''' <summary>
        ''' The table's own BaseDeDatos wins, then the server's default database, and an empty
        ''' string otherwise.
        ''' </summary>
        Public Function NombreDatabaseReal() As String
            If Not String.IsNullOrEmpty(BaseDeDatos) Then Return BaseDeDatos
            If Servidor() IsNot Nothing Then Return Servidor.BaseDeDatos
            Return String.Empty
        End Function

        ''' <summary>
        ''' Checks field presence by name only, using the same space-trimmed comparison as
        ''' BuscarCampo.
        ''' </summary>
        Private Function TieneTodos(camposNecesarios As IEnumerable(Of Campo)) As Boolean
            For Each cr As Campo In camposNecesarios
                If BuscarCampo(cr.Nombre) Is Nothing Then Return False
            Next
            Return True
        End Function

        Public Event NumRegistrosCambiado As EventHandler

        ''' <summary>
        ''' Setting this always raises NumRegistrosCambiado, even when the value is unchanged or is
        ''' the -1 used by ContarRegistros for failures.
        ''' </summary>
        Public Property NumRegistros As Integer
            Get
                Return MiNumeroRegistros
            End Get
            Set(value As Integer)
                MiNumeroRegistros = value
                RaiseEvent NumRegistrosCambiado(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' Any state other than Correcta shows the repository's shared error icon.
        ''' </summary>
        Public Overrides Function IconoElemento() As Bitmap
            If Estado = TiposEstadoTabla.Correcta Then
                Return IcoTabla16()
            Else
                Return Repositorio.Repo.IcoError16()
            End If
        End Function

        ''' <summary>
        ''' Sets Estado and each field's Estado by comparing the catalog fields with the live table.
        ''' The table state starts at Correcta and is only downgraded from there.
        ''' </summary>
        Public Sub VerificarCampos()
            Dim errores As New List(Of String)

            'Miramos si, estando en un catálogo desconectado, ya hemos hecho algún cálculo previo
            If EsTablaDerivada Then
                ' Derived tables are never compared with the database. They count as correct
                ' merely by having fields.
                If Campos.TieneHijos() Then
                    Estado = TiposEstadoTabla.Correcta
                Else
                    Estado = TiposEstadoTabla.CamposDesincronizados
                End If
                Exit Sub
            End If

            'Inicializamos la validación
            If Catalogo.Servidor Is Nothing Then
                ' Without a connection it shows a critical message and leaves Estado and every
                ' field state untouched.
                BoxBI.MensajeCritico("No se pueden verificar los campos de esta tabla porque no está definida la conexión de este catálogo.")
                Exit Sub
            End If
            Dim tablaBd = TablaReal()
            Dim tecno = Catalogo.Servidor.Tecnologia
            Estado = TiposEstadoTabla.Correcta
            ' Either a missing live table or a missing technology marks the whole table NoExiste
            ' before any field is examined.
            If tablaBd Is Nothing Or tecno Is Nothing Then
                errores.Add("No se ha encontrado la tabla en la base de datos")
                Estado = TiposEstadoTabla.NoExiste
                Exit Sub
            End If
            ' An empty column list is treated as an unreachable table rather than as every field
            ' being missing.
            If tablaBd.CamposReales.Count = 0 Then
                errores.Add("No se ha podido obtener la lista de campos de esta tabla en la base de datos")
                Estado = TiposEstadoTabla.NoExiste
                Exit Sub
            End If
            'Validamos los campos
            For Each c As Campo In Campos
                ' Each catalog field is looked up in the live table by name. A field absent there
                ' is marked NoExiste, and the table becomes CamposDesincronizados.
                Dim real = tablaBd.BuscarCampo(c.Nombre)
                If real Is Nothing Then
                    errores.Add("El campo " & c.Nombre & " no existe")
                    Estado = TiposEstadoTabla.CamposDesincronizados
                    c.Estado = TiposEstadoCampo.NoExiste
                Else
                    ' A field without a type cannot be compared, so it is flagged as
                    ' type-desynchronized.
                    If c.TipoDato Is Nothing Then
                        errores.Add("El campo " & c.Nombre & " no tiene tipo asignado")
                        Estado = TiposEstadoTabla.CamposDesincronizados
                        c.Estado = TiposEstadoCampo.TipoDesincronizado
                    ElseIf c.TipoDato IsNot real.TipoDato _
                        Or c.CharLongitud <> real.CharLongitud _
                        Or c.Precision <> real.NumericPrecision Then
                        ' Reached when the type objects differ by reference, or when character
                        ' length or numeric precision differ. Scale is not part of this
                        ' comparison.
                        errores.Add("El tipo de dato de " & c.Nombre & " no coincide con el de la base de datos")
                        c.Estado = TiposEstadoCampo.TipoDesincronizado
                        Estado = TiposEstadoTabla.CamposDesincronizados
                    Else
                        c.Estado = TiposEstadoCampo.Correcto
                    End If
                End If
            Next
            'Verificamos que están todos los campos que hay
            For Each creal In tablaBd.CamposReales
                ' Reverse check: live columns never imported mark the table desynchronized. No
                ' field state changes here, because no catalog field exists for them.
                If BuscarCampo(creal) Is Nothing Then
                    errores.Add("El campo " & creal.Nombre & " no está importado.")
                    Estado = TiposEstadoTabla.CamposDesincronizados
                End If
            Next
        End Sub

        ''' <summary>
        ''' Runs a COUNT(*) over the same FROM fragment used elsewhere, for example "select count(*)
        ''' from dbo.VENTAS V".
        ''' </summary>
        Public Sub ContarRegistros()
            Dim sql = "select count(*) from " & ClausulaFrom()
            Try
                Dim res = Catalogo.ExecuteQuery(sql)
                ' Only a single-row, single-column result is accepted. Any other shape, or any
                ' exception, stores -1.
                If res IsNot Nothing AndAlso res.Rows.Count = 1 And res.Columns.Count = 1 Then
                    NumRegistros = CInt(res.Rows(0)(0))
                Else
                    NumRegistros = -1
                End If
            Catch ex As Exception
                NumRegistros = -1
            End Try
        End Sub

#Region "NOMBRES"

        ''' <summary>
        ''' Display name. A derived table shows its alias plus "*". An alias equal to the table
        ''' name, ignoring case, shows NombreCompleto. Otherwise it shows both: alias V on
        ''' dbo.VENTAS gives "V (dbo.VENTAS)".
        ''' </summary>
        Public Overrides Property Nombre As String
            Get
                If EsTablaDerivada Then
                    Return NombreAlias & "*"
                ElseIf NombreAlias.ToUpperInvariant = NombreTabla.ToUpperInvariant Then
                    Return NombreCompleto
                Else
                    Return NombreAlias & " (" & NombreCompleto & ")"
                End If
            End Get
            Set(value As String)

            End Set
        End Property

        ''' <summary>
        ''' A null or empty stored name reads as "SIN_NOMBRE", since VB string equality treats
        ''' Nothing as "".
        ''' </summary>
        Public Property NombreTabla As String
            Get
                If MiNombreTabla = "" Then Return "SIN_NOMBRE"
                Return MiNombreTabla
            End Get
            Set(value As String)
                MiNombreTabla = value
                NombreCambiado_Click()
            End Set
        End Property


        ''' <summary>
        ''' Changes the alias and rewrites alias-qualified references in the SELECT and WHERE text
        ''' of dependent objects and in manual relation WHERE clauses.
        ''' </summary>
        Public Sub RenombrarAlias(nuevoAlias As String)
            'Conservamos la lista original de objetos y relaciones (porque al cambiar el nombre, no será capaz de encontrarlos)
            Dim objs = Objetos()
            Dim rels = Relaciones()
            'Se guarda el alias viejo
            Dim oldAlias = NombreAlias
            'Se pone el alias nuevo
            NombreAlias = nuevoAlias
            'Renombramos los tablas (just in case)
            For Each o In objs
                o.ClausulaSelect = ReemplazarAlias(o.ClausulaSelect, oldAlias, NombreAlias)
                o.ClausulaWhereSQL = ReemplazarAlias(o.ClausulaWhereSQL, oldAlias, NombreAlias)
            Next
            'Renombramos las relaciones
            For Each r In rels
                ' Relations with AutoWhere set are skipped here and only manually written clauses
                ' are edited.
                If Not r.AutoWhere Then
                    r.ClausulaWhere = ReemplazarAlias(r.ClausulaWhere, oldAlias, NombreAlias)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Replaces "viejo." only where it is not preceded by a word character or a dot. With viejo
        ''' V and nuevo N, "V.A + XV.B + T.V.C" becomes "N.A + XV.B + T.V.C". The match is
        ''' case-sensitive, and the evaluator lambda inserts nuevo literally, so "$" in an alias is
        ''' not read as a substitution.
        ''' </summary>
        Private Shared Function ReemplazarAlias(texto As String, viejo As String, nuevo As String) As String
            Return System.Text.RegularExpressions.Regex.Replace(texto, "(?<![\w.])" & System.Text.RegularExpressions.Regex.Escape(viejo) & "\.", Function(m) nuevo & ".")
        End Function

        ''' <summary>
        ''' An empty or null stored alias falls back to NombreTabla, so a table always has an alias
        ''' to qualify columns with.
        ''' </summary>
        Public Property NombreAlias As String Implements Sql.ITabla.Alias, Sql.ITabla.NombreAlias
            Get
                If MiNombreAlias = "" Then Return NombreTabla
                Return MiNombreAlias
            End Get
            Set(value As String)
                MiNombreAlias = value
                NombreCambiado_Click()
            End Set
        End Property

#End Region

#Region "ELEMENTOS COMUNES"

        ''' <summary>
        ''' Each sheet appears at most once, because the inner loop exits at the first placement of
        ''' this table.
        ''' </summary>
        Public Function Hojas() As IEnumerable(Of Hoja)
            Dim l As New List(Of Hoja)
            For Each h As Hoja In Catalogo.Hojas
                For Each t In h.TablasEnHoja
                    If t.Tabla Is Me Then
                        l.Add(h)
                        Exit For
                    End If
                Next
            Next
            Return l
        End Function

        ''' <summary>
        ''' Relations where this table is either endpoint, compared by reference.
        ''' </summary>
        Public Function Relaciones() As IEnumerable(Of Relacion)
            '17/08/2017
            'Busqueda.ToList está demostrando ser mucho más rápida que el enumerable que le paso directamente.
            'Con un catálogo muy grande, el Where([enumerable]) tarda mucho y mientras que el .ToList() se hace mucho más rápido.
            'En un primer momento, me inclino a pensar que es porque el enumerable que está devolviendo es la auto-busqueda SQL
            'cuando se utiliza el método ".ToList()". Por lo tanto, me he decidido por utilizar el ToArray para devolver un 
            'enumerable de relaciones.
            Return (From r In Catalogo.Relaciones
                    Where r.Tabla1 Is Me Or r.Tabla2 Is Me).ToArray()
        End Function

        ''' <summary>
        ''' Devuelve todas las tablas de las que, directa o indirectamente, cuelga esta tablade hechos
        ''' </summary>
        Friend Function TablasPadre() As ArrayList
            ' Collects, depth first, every table reached by following relations whose origin is
            ' this table (Tabla1) towards their Tabla2. The Contains checks keep each table only
            ' once in the result.
            Dim l As New ArrayList

            For Each r In RelacionesConOrigenAqui()
                If r.Tabla2 IsNot Nothing AndAlso Not l.Contains(r.Tabla2) Then
                    l.Add(r.Tabla2)
                    For Each t As Tabla In r.Tabla2.TablasPadre()
                        If Not l.Contains(t) Then l.Add(t)
                    Next
                End If
            Next

            Return l
        End Function

        ''' <summary>
        ''' Relations whose Tabla2 is this table. A table without a parent gets an empty list
        ''' instead of touching Catalogo.
        ''' </summary>
        Public Function RelacionesConDestinoAqui() As IEnumerable(Of Relacion)
            Dim l As New List(Of Relacion)

            If Me.Padre IsNot Nothing Then
                For Each r In Catalogo.Relaciones
                    If r.Tabla2 Is Me Then
                        l.Add(r)
                    End If
                Next
            End If
            Return l
        End Function

        ''' <summary>
        ''' Mirror of RelacionesConDestinoAqui for Tabla1, with the same guard for a table without a
        ''' parent.
        ''' </summary>
        Public Function RelacionesConOrigenAqui() As IEnumerable(Of Relacion)
            If Me.Padre IsNot Nothing Then
                Return (From r In Catalogo.Relaciones
                        Where r.Tabla1 Is Me).ToList()
            Else
                Return New List(Of Relacion)
            End If
        End Function

        ''' <summary>
        ''' Depth-first search along origin-to-destination relations. A table reaches itself,
        ''' Nothing is never reachable, and relations with no Tabla2 are skipped.
        ''' </summary>
        Public Function SePuedeLlegarA(tablaDimension As Tabla) As Boolean
            If tablaDimension Is Nothing Then Return False
            If tablaDimension Is Me Then Return True
            For Each r In RelacionesConOrigenAqui()
                If r.Tabla2 Is Nothing Then Continue For
                If r.Tabla2.SePuedeLlegarA(tablaDimension) Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' Combines the explicitly linked additional tables with any tables that Catalogo.TablasEn
        ''' finds mentioned in the extra WHERE clause.
        ''' </summary>
        Public Function TablasAdicionales() As IEnumerable(Of Sql.ITabla) Implements Sql.ITabla.TablasAdicionales
            Dim lista = New List(Of Sql.ITabla)

            If TablaAdicional1 IsNot Nothing Then lista.Add(TablaAdicional1)
            If TablaAdicional2 IsNot Nothing Then lista.Add(TablaAdicional2)
            If TablaAdicional3 IsNot Nothing Then lista.Add(TablaAdicional3)

            'Miramos si puede depender de alguna tabla, muchas veces no se seleccionan
            'cuando se crea la relación, porque se menciona en el WHERE adicional
            If Not ClausulaWhere.Trim = "" Then lista.AddRange(Catalogo().TablasEn(ClausulaWhere.ToUpperInvariant.Replace(NombreAlias.ToUpperInvariant, "XXX")))
            ' This table is removed from the result, and duplicates collapse because explicit
            ' links and WHERE mentions can overlap.
            Return lista.Where(Function(t) Not t Is Me).Distinct().ToArray()
        End Function

        ''' <summary>
        ''' A derived table is its free SQL wrapped in parentheses. Otherwise the name is built as
        ''' database.schema.table, skipping empty parts: BD1, dbo, VENTAS gives "BD1.dbo.VENTAS",
        ''' and an empty schema gives "BD1.VENTAS".
        ''' </summary>
        Public Property NombreCompleto As String Implements Sql.ITabla.Name, Sql.ITabla.NombreCompleto
            Get
                If EsTablaDerivada Then
                    Return Cadena.Format("({0})", String.Join(vbCrLf, SqlLibre.LineasSinEspacios))
                Else
                    Dim s = NombreTabla
                    If Not Esquema = "" Then s = Esquema & "." & s
                    If Not BaseDeDatos = "" Then s = BaseDeDatos & "." & s
                    Return s
                End If
            End Get
            Set(value As String)
                Throw New NotImplementedException
            End Set
        End Property

        ''' <summary>
        ''' Appends the alias only when it differs from the full name. With no alias set, dbo.VENTAS
        ''' yields "dbo.VENTAS VENTAS", while a bare VENTAS yields just "VENTAS".
        ''' </summary>
        Public Function ClausulaFrom() As String
            Dim desig = NombreCompleto
            If desig = NombreAlias Then Return desig
            Return desig & " " & NombreAlias
        End Function

#End Region

        Public Property DatosMuestra As DataTable

        ''' <summary>
        ''' Before this table is removed, it first removes its placements in sheets, then every
        ''' relation touching it, then resets the caches of the objects that used it.
        ''' </summary>
        Private Sub ClaseTabla_AntesDeEliminarElemento() Handles Me.AntesDeEliminarElemento

            'Primero borramos las hojas donde aparece esta tabla.
            'De esto ocuparse el elemento que debe decidir, porque puede suceder o que se borre la hoja entera
            ' o que solo se borre la tabla desde la hoja.
            For Each h In Catalogo.Hojas
                ' The loop iterates a snapshot from ToArray, so that EliminaElemento can change
                ' the sheet's table list while the loop is running.
                For Each t In h.TablasEnHoja().ToArray()
                    If t.Tabla Is Me Then t.EliminaElemento()
                Next
            Next

            'Eliminamos todas las relaciones conectadas con esta tabla
            For Each r In Catalogo.Relaciones.ToArray()
                If r.Tabla1 Is Me Or r.Tabla2 Is Me Then r.EliminaElemento()
            Next

            For Each o In Objetos()
                o.ResetCaches()
            Next
        End Sub

        ''' <summary>
        ''' Builds a preview query listing every field, each on its own tab-indented line, FROM this
        ''' table. The row cap is added only for the SqlClient provider, and other providers get an
        ''' unlimited SELECT.
        ''' </summary>
        Public Function SelectContenido() As String
            Dim s As String
            If Catalogo.Servidor.Tecnologia.TipoProveedor <> TiposProveedor.SqlClient Then
                'Oracle no acepta el "top". Si quisiera, puedo extender esta comprobación para limitar
                'el número de resultados en Oracle.
                s = "SELECT" & vbCrLf
            Else
                s = "SELECT TOP 500000" & vbCrLf
            End If
            s &= String.Join("," & vbCrLf, (From c In Campos Select vbTab & c.NombreCompleto()).ToArray())
            s &= vbCrLf & "FROM " & ClausulaFrom()
            Return s
        End Function

        ''' <summary>
        ''' Cache filled by ObjetosMemorizados. Nothing clears it except a call with recalcular set
        ''' to True.
        ''' </summary>
        Private _ObjetosMemorizados As IEnumerable(Of Objeto)
        ''' <summary>
        ''' Devuelve la misma lista de objetos que hayamos devuelto nosotros la primera vez
        ''' Se actualiza con el parametro ""recalcular""
        ''' </summary>
        ''' <remarks>Fui a ponerme tallos de tan veloz que me habían quedado al leer esta función. No vuelvas a mirarla porque seguramente la revento :-(</remarks>
        Public Function ObjetosMemorizados(recalcular As Boolean) As IEnumerable(Of Objeto)
            ' The Or evaluates both sides. The cache is rebuilt either when the caller asks for it
            ' or when it has never been filled.
            If recalcular Or _ObjetosMemorizados Is Nothing Then _ObjetosMemorizados = Objetos()
            Return _ObjetosMemorizados
        End Function

        ''' <summary>
        ''' Devuelve una lista de todos los objetos que tienen esta dimensión dentro de los padres
        ''' </summary>
        ''' <remarks>Si me vuelvo a leer esta función no me vuelvo a hablar en toda la vida</remarks>
        Public Function Objetos() As IEnumerable(Of Objeto)
            ' Scans every object in the catalog and keeps those whose Tablas contain this
            ' instance. The result is materialized as an array, so later catalog changes do not
            ' affect it.
            Return (From ob In Catalogo.Objetos.TodosLosObjetos Where ob.Tablas.Contains(Me)).ToArray()
        End Function

        ''' <summary>
        ''' Adds missing live columns and refreshes the attributes of existing ones. It then
        ''' reorders the fields to the database order, deletes catalog fields absent from the
        ''' database, and always finishes with VerificarCampos.
        ''' </summary>
        Public Sub SincronizarCampos()
            'Se asegura que estén los campos que hay en la BBDD, pero no se eliminan los que falten
            'Y, además, se respeta el orden de aparición 
            Dim tablaDB = TablaReal()
            ' When the live table or its columns are unavailable, the fields are left as they are,
            ' and VerificarCampos reports the problem through Estado.
            If tablaDB Is Nothing OrElse tablaDB.CamposReales Is Nothing OrElse tablaDB.CamposReales.Count = 0 Then
                'Lo dejamos tal cual porque hay una sincronización de seguridad. Además, esta función ya devolverá un error
            Else
                Dim camposReales As New List(Of CampoReal)(tablaDB.CamposReales)
                'Añadimos los campos reales que no estaban en el catálogo
                camposReales.ForEach(Sub(cr) AgregaCampoSiFalta(cr))
                'Convertimos la lista de Reales en la lista de Campos, que será la buena 
                Dim ordenDestino = camposReales.ConvertAll(Of Campo)(
                    Function(real As CampoReal) As Campo
                        ' Maps each live column to its catalog field after the additions, so
                        ' ordenDestino follows the database column order.
                        Return Me.BuscarCampo(real)
                    End Function)
                'Ahora reordenamos los campos que tenemos, para que estén en el mismo orden en que se importaron
                ReordenarCampos(ordenDestino)
                'Eliminamos los campos que no están en la base de datos:
                Dim camposSobrantes = (From c As Campo In Campos Where Not ordenDestino.Contains(c)).ToList()
                ' Fields not matched to any live column are removed. The comparison is by
                ' reference against the list that was just built.
                camposSobrantes.ForEach(Sub(campo) campo.EliminaElemento())
            End If
            'Comprobamos que esté todo en orden
            VerificarCampos()
        End Sub

        ''' <summary>
        ''' Se asegura de que el campo real que se le pasa exista en esta tabla
        ''' y, si no existe, lo crea
        ''' </summary>
        Private Function AgregaCampoSiFalta(campoReal As CampoReal) As Campo
            ' Overwrites PK flag, length, precision, scale and type on the field with the live
            ' values, whether the field was just created or already existed.
            If campoReal Is Nothing Then Throw New ArgumentNullException("campoReal")
            Dim c = BuscarCampo(campoReal)
            If c Is Nothing Then
                c = Me.Campos.NuevoCampo(campoReal.Nombre)
            End If
            c.EsPK = campoReal.EsPK
            c.CharLongitud = campoReal.CharLongitud
            c.Precision = campoReal.NumericPrecision
            c.Escala = campoReal.NumericEscala
            c.TipoDato = campoReal.TipoDato
            c.EsPK = campoReal.EsPK
            Return c
        End Function

        ''' <summary>
        ''' Chains each field after the previous one. For [A, B, C], B is moved after A and then C
        ''' after B. Nothing entries are skipped without breaking the chain.
        ''' </summary>
        Private Sub ReordenarCampos(nuevoOrden As IEnumerable(Of Campo))
            Dim anterior As Campo = Nothing

            For Each c In nuevoOrden
                If c IsNot Nothing Then
                    If anterior IsNot Nothing Then c.MoverDespuesDe(anterior)
                    anterior = c
                End If
            Next
        End Sub

        Public Function BuscarCampo(campoReal As CampoReal) As Campo
            If campoReal Is Nothing Then Throw New SydadexArgumentoNulo("campoReal")
            Return BuscarCampo(campoReal.Nombre)
        End Function

        ''' <summary>
        ''' Matching trims only spaces and is case-sensitive, and the first match wins. For example
        ''' "IMPORTE " finds a field named "IMPORTE", but "importe" does not.
        ''' </summary>
        Public Function BuscarCampo(nombreCampo As String) As Campo
            If nombreCampo Is Nothing Then Throw New SydadexArgumentoNulo("s")
            For Each c In Campos
                If c.Nombre.Trim(" "c) = nombreCampo.Trim(" "c) Then Return c
            Next
            Return Nothing
        End Function

#Region "Interfaz ITabla"

        ''' <summary>
        ''' The extra WHERE text is exposed to the SQL layer with surrounding whitespace trimmed;
        ''' setting it through the interface throws.
        ''' </summary>
        Public Property WhereAdicional As String Implements Sql.ITabla.WhereAdicional
            Get
                Return ClausulaWhere.Trim()
            End Get
            Set(value As String)
                Throw New NotImplementedException
            End Set
        End Property

        Private Property ITablaNumRegistros As Integer Implements Sql.ITabla.NumRegistros
            Get
                Return NumRegistros
            End Get
            Set(value As Integer)
                Throw New NotImplementedException
            End Set
        End Property

        Private Property ITablaEsTablaTiempo As Boolean Implements Sql.ITabla.EsTablaTiempo
            Get
                Return EsTablaTiempo
            End Get
            Set(value As Boolean)
                Throw New NotImplementedException
            End Set
        End Property

        ''' <summary>
        ''' The time-field wrappers report the linked field's name, or an empty string when no field
        ''' is set.
        ''' </summary>
        Private Property ITablaCampoYear As String Implements Sql.ITabla.CampoYear
            Get
                Return If(CampoYear Is Nothing, String.Empty, CampoYear.Nombre)
            End Get
            Set(value As String)
                Throw New NotImplementedException
            End Set
        End Property

        Private Property ITablaCampoMonth As String Implements Sql.ITabla.CampoMonth
            Get
                Return If(CampoMonth Is Nothing, String.Empty, CampoMonth.Nombre)
            End Get
            Set(value As String)
                Throw New NotImplementedException
            End Set
        End Property

        Private Property ITablaCampoQuarter As String Implements Sql.ITabla.CampoQuarter
            Get
                Return If(CampoQuarter Is Nothing, String.Empty, CampoQuarter.Nombre)
            End Get
            Set(value As String)
                Throw New NotImplementedException
            End Set
        End Property

        ''' <summary>
        ''' Splits the stored comma list and trims each entry. "A, B" gives ["A", "B"], and an empty
        ''' string gives a single empty entry.
        ''' </summary>
        Private Property ITablaCamposOrderBy As IEnumerable(Of String) Implements Sql.ITabla.CamposOrderBy
            Get
                Return (From s In CamposOrderBy.Split(","c) Select s.Trim()).ToList()
            End Get
            Set(value As IEnumerable(Of String))
                Throw New NotImplementedException
            End Set
        End Property

#End Region

    End Class

End Namespace
