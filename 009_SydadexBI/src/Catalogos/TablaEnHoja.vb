' Two catalog elements stored as rows of the repository dataset. TablaEnHoja places a table on a
' sheet: its position, size, presentation mode and dates live in a BI_TABLAS_EN_HOJAS row, and the
' table it shows is found through that row's ID_TABLA key into BI_TABLAS. Tablas is the catalog's
' collection of Tabla children, built from BI_TABLAS rows. It creates new rows for imported
' tables, derived tables and aliases of existing tables. Every property reads and writes the typed
' row directly, so changes go straight into the dataset. ImportarTabla adds the row, gives it a
' numbered alias if the name is already taken, and removes it again if it does not resolve back to
' the source TablaReal.
Imports System.IO
Imports Sydadex.BI.Core
Imports Sydadex.BI.Recursos
Imports Sydadex.BI.SydadexService
Imports Sydadex.Framework.General

Namespace Catalogos

    ''' <summary>
    ''' Padre must be a Hoja, because Hoja() casts it directly and everything that needs the catalog
    ''' goes through that cast.
    ''' </summary>
    <AttMetaClase(TiposBase.TablaEnHoja, TiposBase.Hoja)> Public NotInheritable Class TablaEnHoja
        Inherits ClaseBase

        Private Shared _IcoTablaVerde16 As Bitmap
        ''' <summary>
        ''' Holds the table found by the last read or write of Tabla. Its NombreCambiado and
        ''' NumRegistrosCambiado events are handled below, so the events followed are always those
        ''' of the table most recently resolved.
        ''' </summary>
        Private WithEvents _Tabla As Tabla

        Public Function Hoja() As Hoja
            Return DirectCast(Me.Padre, Hoja)
        End Function

        Public Function Catalogo() As Catalogo
            Return Me.Hoja.Catalogo
        End Function

        Private Property MiTabla As Tabla
            Get
                ' A null ID_TABLA means no table is linked. Otherwise the id is looked up with
                ' BuscarPrimo among the BI_TABLAS rows. Assigning Nothing clears the key instead
                ' of writing an id.
                If Not TablaEnHojaRow.IsID_TABLANull Then
                    Return DirectCast(BuscarPrimo(TablaEnHojaRow.ID_TABLA, Me.Repo.Ds.BI_TABLAS), Tabla)
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Tabla)
                If value Is Nothing Then
                    TablaEnHojaRow.SetID_TABLANull()
                    Return
                End If
                TablaEnHojaRow.ID_TABLA = value.Id
            End Set
        End Property

        ''' <summary>
        ''' All the row-backed properties of this class go through this cast, so DataRow must be a
        ''' BI_TABLAS_EN_HOJASRow.
        ''' </summary>
        Friend Function TablaEnHojaRow() As dsBingo.BI_TABLAS_EN_HOJASRow
            Return DirectCast(Me.DataRow, dsBingo.BI_TABLAS_EN_HOJASRow)
        End Function

        Private Property MiX As Integer
            Get
                Return TablaEnHojaRow.X
            End Get
            Set(ByVal value As Integer)
                TablaEnHojaRow.X = value
            End Set
        End Property

        Private Property MiY As Integer
            Get
                Return TablaEnHojaRow.Y
            End Get
            Set(ByVal value As Integer)
                TablaEnHojaRow.Y = value
            End Set
        End Property

        Public Property TipoPresentacionTabla As TiposPresentacionTabla
            Get
                Dim tipo As Type = GetType(TiposPresentacionTabla)
                ' The mode is stored as the enum member's name. Any text that is not exactly a
                ' member name reads back as Completa: a stored "X" gives Completa, and so does a
                ' name in the wrong case, since the Contains check is case-sensitive.
                If [Enum].GetNames(tipo).Contains(TablaEnHojaRow.TIPO_PRESENTACION_TABLA) Then
                    Return CType([Enum].Parse(tipo, TablaEnHojaRow.TIPO_PRESENTACION_TABLA), TiposPresentacionTabla)
                Else
                    Return TiposPresentacionTabla.Completa
                End If
            End Get
            Set(ByVal value As TiposPresentacionTabla)
                TablaEnHojaRow.TIPO_PRESENTACION_TABLA = value.ToString
            End Set
        End Property

        Public Property FechaCreacion As DateTime
            Get
                ' A null column reads as DateTime.MinValue, so callers compare against MinValue
                ' instead of checking for null. The setter always writes a value, so null cannot
                ' be restored through it.
                If TablaEnHojaRow.IsFECHA_CREACIONNull Then
                    Return DateTime.MinValue
                Else
                    Return TablaEnHojaRow.FECHA_CREACION
                End If
            End Get
            Set(ByVal value As DateTime)
                TablaEnHojaRow.FECHA_CREACION = value
            End Set
        End Property

        Public Property FechaModificacion As DateTime
            Get
                If TablaEnHojaRow.IsFECHA_MODIFICACIONNull Then
                    Return DateTime.MinValue
                Else
                    Return TablaEnHojaRow.FECHA_MODIFICACION
                End If
            End Get
            Set(ByVal value As DateTime)
                TablaEnHojaRow.FECHA_MODIFICACION = value
            End Set
        End Property

        Private Property MiAncho As Integer
            Get
                Return TablaEnHojaRow.ANCHO
            End Get
            Set(ByVal value As Integer)
                TablaEnHojaRow.ANCHO = value
            End Set
        End Property

        Private Property MiAlto As Integer
            Get
                Return TablaEnHojaRow.ALTO
            End Get
            Set(ByVal value As Integer)
                TablaEnHojaRow.ALTO = value
            End Set
        End Property

        Public Property OcultarCampos As Boolean
            Get
                Return TablaEnHojaRow.OCULTAR_CAMPOS
            End Get
            Set(ByVal value As Boolean)
                TablaEnHojaRow.OCULTAR_CAMPOS = value
            End Set
        End Property

        Public Overrides Function IconoPredeterminado() As Bitmap
            Return IcoTablaVerde16()
        End Function

        ''' <summary>
        ''' Decodes the embedded base64 image only on the first call and keeps it in a Shared field,
        ''' so every instance gets the same Bitmap object.
        ''' </summary>
        Public Shared Function IcoTablaVerde16() As Bitmap
            If _IcoTablaVerde16 Is Nothing Then
                Dim s As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAGlJREFUOE9jYKAGaGtr+w/CILNgbGJpsP0gxQcOHCAJg/SwsLCALYUbwPB/JhD+/4+NBisEysJorAYQ62yYOkwXkBCg2L2AJRCxBSxMbNQF2NIBNWKBWDMwopHURIRiACg+ycXEuhinOgDZpVgUbApMVgAAAABJRU5ErkJgggAAAAAAAAAAAAAAAAAAAAAAAAAAAA=="
                Using ms As New MemoryStream(Convert.FromBase64String(s))
                    ' The decoded image is copied into a new Bitmap because an image from
                    ' Image.FromStream needs its stream for its whole lifetime, and this stream is
                    ' disposed at End Using.
                    _IcoTablaVerde16 = New Bitmap(Image.FromStream(ms))
                End Using
            End If
            Return _IcoTablaVerde16
        End Function

        Public Sub New(ByVal padre As Hoja, ByVal dr As DataRow)
            MyBase.New(padre, dr)
        End Sub

        ''' <summary>
        ''' The name comes from the linked table's alias, and the setter ignores its value, so
        ''' renaming is done on the Tabla itself. When the link is missing or points into another
        ''' catalog, the name is "Tabla no encontrada".
        ''' </summary>
        Public Overrides Property Nombre As String
            Get
                If Me.Tabla Is Nothing Then
                    Return "Tabla no encontrada"
                Else
                    Return Me.Tabla.NombreAlias
                End If
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        ''' <summary>
        ''' Renaming the linked table raises this element's own name-change notification, so
        ''' anything showing this element can refresh its name.
        ''' </summary>
        Private Sub Tabla_NombreCambiado() Handles _Tabla.NombreCambiado
            NombreCambiado_Click()
        End Sub

        ''' <summary>
        ''' A change in the record count also triggers the same name-change notification as a
        ''' rename.
        ''' </summary>
        Private Sub _Tabla_NumRegistrosCambiado() Handles _Tabla.NumRegistrosCambiado
            NombreCambiado_Click()
        End Sub

        ''' <summary>
        ''' Joins the separate X and Y columns into a Point; the setter writes both columns.
        ''' </summary>
        Public Property PosicionTabla As Point
            Get
                Return New Point(MiX, MiY)
            End Get
            Set(ByVal value As Point)
                MiX = value.X
                MiY = value.Y
            End Set
        End Property

        ''' <summary>
        ''' Joins the ANCHO and ALTO columns into a Size, in the same way as the position.
        ''' </summary>
        Public Property Tamanyo As Size
            Get
                Return New Size(MiAncho, MiAlto)
            End Get
            Set(ByVal value As Size)
                MiAncho = value.Width
                MiAlto = value.Height
            End Set
        End Property

        Public Property Tabla As Tabla
            Get
                ' Each read resets _Tabla from the key, so the events followed stay in step with
                ' ID_TABLA. A table from another catalog is still followed, but the getter returns
                ' Nothing for it.
                _Tabla = MiTabla
                If _Tabla IsNot Nothing AndAlso _Tabla.Catalogo IsNot Me.Catalogo Then
                    Return Nothing
                Else
                    Return _Tabla
                End If
            End Get
            Set(ByVal value As Tabla)
                ' Writes the key, switches event handling to the new table and raises the name
                ' change, so the new table's alias shows at once.
                MiTabla = value
                _Tabla = value
                NombreCambiado_Click()
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Container with no row of its own (dr is Nothing). Its children come from BI_TABLAS through
    ''' DefineHijos, and NewClaseHija wraps each row as a Tabla.
    ''' </summary>
    <AttMetaClase(TiposBase.Tablas, TiposBase.Catalogo)> Public NotInheritable Class Tablas
        Inherits ClaseBase
        Implements IEnumerable(Of Tabla)

        Public Sub New(ByVal padre As Catalogo)
            MyBase.New(padre, Nothing)
            Me.Nombre = "Tablas"
            DefineHijos(Me.Repo.Ds.BI_TABLAS)
        End Sub

        Public Overloads Function Catalogo() As Catalogo
            Return DirectCast(Me.Padre, Catalogo)
        End Function

        Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
            Return New Tabla(Me, dr)
        End Function

        ''' <summary>
        ''' Copies the children into a new list first, so changes to Hijos during a loop do not
        ''' affect the loop. Each child is cast to Tabla as it is copied.
        ''' </summary>
        Public Overloads Function GetEnumerator() As IEnumerator(Of Tabla) Implements IEnumerable(Of Tabla).GetEnumerator
            Dim l As New List(Of Tabla)
            For Each t As Tabla In Me.Hijos
                l.Add(t)
            Next
            Return l.GetEnumerator
        End Function

        Public Overloads Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Hijos.GetEnumerator
        End Function

        ''' <summary>
        ''' Checks only the table name against existing aliases; schema and database are not
        ''' compared.
        ''' </summary>
        Public Function TablaYaImportada(ByVal st As TablaReal) As Boolean
            If st Is Nothing Then Throw New SydadexArgumentoNulo("st")
            Return ExisteTabla(st.NombreTablaSeguro)
        End Function

        Public Function ImportarTabla(ByVal tablaReal As TablaReal) As Tabla
            If tablaReal Is Nothing Then Throw New SydadexArgumentoNulo("st")

            ' Checked before the new row is added, so the answer reflects only the tables that
            ' existed before this import.
            Dim yaImportada As Boolean = TablaYaImportada(tablaReal)

            Dim tabla As Tabla

            Dim basedeDatos As String = tablaReal.DatabaseReal.NombreCatalogoSeguro

            ' The database is stored only when it differs from the catalog server's default.
            ' Example: with server database VENTAS, a table from STOCK is stored as (STOCK,
            ' schema, name). A VENTAS table with a schema is stored as ("", schema, name), and one
            ' without a schema as the name alone.
            If basedeDatos <> Me.Catalogo.Servidor.BaseDeDatos Then
                tabla = NuevaTabla(tablaReal.DatabaseReal.NombreCatalogoSeguro, tablaReal.NombreEsquema, tablaReal.NombreTablaSeguro)
            Else
                If Not String.IsNullOrEmpty(tablaReal.NombreEsquema) Then
                    tabla = NuevaTabla(String.Empty, tablaReal.NombreEsquema, tablaReal.NombreTablaSeguro)
                Else
                    tabla = NuevaTabla(tablaReal.NombreTablaSeguro)
                End If
            End If

            ' Only a repeated import gets an alias. If CLIENTES and CLIENTES1 already exist, the
            ' new table becomes CLIENTES2.
            If yaImportada Then tabla.NombreAlias = AliasNuevaTabla(tablaReal.NombreTablaSeguro)

            ' The new Tabla must resolve its TablaReal to the very object passed in. If it does,
            ' its fields are synced and the source icon is refreshed. If not, an error is shown,
            ' the row is removed with EliminaElemento and Nothing is returned, so callers must
            ' handle Nothing.
            If tabla.TablaReal Is tablaReal Then
                tabla.SincronizarCampos()
                tablaReal.ActualizarIcono()
            Else
                If tablaReal.DatabaseReal IsNot tabla.DatabaseReal Then
                    BoxBI.MensajeCritico(StringUtils.Format("Ha ocurrido un error imprevisto al leer la estructura de la tabla (database '{0}' no identificada, se esperaba '{1}').", tabla.NombreDatabaseReal, tabla.BaseDeDatos))
                Else
                    BoxBI.MensajeCritico("Ha ocurrido un error imprevisto al leer la estructura de la tabla (tabla no identificada).")
                End If
                tabla.EliminaElemento()
                tabla = Nothing
            End If

            Return tabla
        End Function

        ''' <summary>
        ''' After the null check this rejects every child, so tables are added only by creating rows
        ''' here, never by attaching existing elements.
        ''' </summary>
        Default Public Overrides ReadOnly Property AdmiteElHijo(ByVal h As ClaseBase) As Boolean
            Get
                If h Is Nothing Then Throw New SydadexArgumentoNulo("h")
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Derived tables have empty database, schema and name. They are told apart only by
        ''' numbered aliases: TABLA_DERIVADA1, TABLA_DERIVADA2 and so on.
        ''' </summary>
        Public Function NuevaTablaDerivada() As Tabla
            Dim t As Tabla = NuevaTabla()
            t.EsTablaDerivada = True
            t.NombreAlias = AliasNuevaTabla("TABLA_DERIVADA")
            Return t
        End Function

        ''' <summary>
        ''' Copies the physical identity (name, owner, database) and gives a fresh numbered alias,
        ''' so the same physical table can appear twice in a catalog under different aliases.
        ''' </summary>
        Public Function NuevaTablaAliasDe(ByVal t As Tabla) As Tabla
            If t Is Nothing Then Throw New SydadexArgumentoNulo("t")
            Dim aliasTabla As Tabla = NuevaTabla()
            aliasTabla.NombreTabla = t.NombreTabla
            aliasTabla.NombreAlias = AliasNuevaTabla(t.NombreTabla)
            aliasTabla.Propietario = t.Propietario
            aliasTabla.BaseDeDatos = t.BaseDeDatos
            Return aliasTabla
        End Function


        ''' <summary>
        ''' Fills every column before adding the row to the child table. The id comes from
        ''' Repo.NuevoId and the alias starts empty. The returned Tabla wraps this same row.
        ''' </summary>
        Private Function NuevaTabla(ByVal db As String, ByVal esquema As String, ByVal nombre As String) As Tabla
            Dim t As dsBingo.BI_TABLASRow = DirectCast(TablaHijosNewRow(), dsBingo.BI_TABLASRow)
            t.BASE_DE_DATOS = db
            t.PROPIETARIO = esquema
            t.NOMBRE_TABLA = nombre
            t.ID_TABLA = Me.Repo.NuevoId
            t.ID_CATALOGO = Me.Catalogo.Id
            t.NOMBRE_ALIAS = ""
            t.ES_TABLA_DERIVADA = False
            TablaHijosRows.Add(t)
            Return New Tabla(Me, t)
        End Function

        Friend Function NuevaTabla(ByVal nombre As String) As Tabla
            Return NuevaTabla(String.Empty, String.Empty, nombre)
        End Function

        Public Function NuevaTabla() As Tabla
            Return NuevaTabla(String.Empty, String.Empty, String.Empty)
        End Function

        ''' <summary>
        ''' Matches schema and alias without regard to case and returns Nothing when no table
        ''' matches.
        ''' </summary>
        Public Function BuscarTabla(ByVal nombreEsquema As String, ByVal nom As String) As Tabla
            Return Where(Function(t) nombreEsquema.ToUpperInvariant = t.Esquema.ToUpperInvariant And nom.ToUpperInvariant = t.NombreAlias.ToUpperInvariant).FirstOrDefault
        End Function

        Friend Function ExisteTabla(ByVal aliasEfectivo As String) As Boolean
            If aliasEfectivo Is Nothing Then Throw New SydadexArgumentoNulo("aliasEfectivo")
            ' Both the bare and the bracketed form count as a match, without regard to case, so
            ' "clientes" also finds an alias of "[CLIENTES]".
            Dim posibles As String() = {aliasEfectivo.ToUpperInvariant, StringUtils.Format("[{0}]", aliasEfectivo.ToUpperInvariant)}
            Return Where(Function(t) posibles.Contains(t.NombreAlias.ToUpperInvariant)).Count <> 0
        End Function

        Private Function AliasNuevaTabla(ByVal nombreTabla As String) As String
            ' Brackets are removed so the number goes inside them. "[Mi Tabla]" is tried as "Mi
            ' Tabla1", then "Mi Tabla2" and so on, and the result is then bracketed again by
            ' EncorchetaSiToca. Numbering starts at 1, so the bare name is never returned.
            nombreTabla = nombreTabla.TrimStart("["c).TrimEnd("]"c)
            Dim id As Integer = 1
            While ExisteTabla(nombreTabla & CStr(id))
                id += 1
            End While
            Return StringUtils.EncorchetaSiToca(nombreTabla & CStr(id))
        End Function

        ''' <summary>
        ''' A dropped TablaReal is always accepted; other types are left to the base class.
        ''' </summary>
        Public Overrides ReadOnly Property AdmiteElDrop(ByVal h As ClaseBase) As Boolean
            Get
                If h.Tipo = TiposBase.TablaReal Then
                    Return True
                Else
                    Return MyBase.AdmiteElDrop(h)
                End If
            End Get
        End Property

        ''' <summary>
        ''' Dropping a TablaReal imports it; the resulting Tabla is discarded and any other dropped
        ''' type is ignored.
        ''' </summary>
        Public Overrides Sub ElementoDrop(ByVal o As ClaseBase)
            If o.Tipo = TiposBase.TablaReal Then
                Dim tt As TablaReal = DirectCast(o, TablaReal)
                ImportarTabla(tt)
            End If
        End Sub

    End Class

End Namespace
