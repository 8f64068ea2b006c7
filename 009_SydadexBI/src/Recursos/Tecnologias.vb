' Models the technology resources of a BI repository as a tree of ClaseBase nodes backed by typed
' dataset rows. Tecnologias wraps the BI_TECNOLOGIAS table through NewClaseHija, and each
' Tecnologia builds its own Servidores and TiposDato collections when it is constructed. Most
' properties read and write straight through to the row, with fallbacks when a stored enum name is
' unknown or a date format lacks its placeholder. TiposDato maps engine type names to TiposDatoBNG
' categories and adds a new type row when a lookup misses. Databases lists the catalogs reachable
' through a server's schema connection, with a flag that stops clearing and re-reading from
' re-entering itself.
Imports Sydadex.Framework
Imports Sydadex.Framework.General
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos
Imports System.IO
Imports Sydadex.BI.SydadexService

Namespace Recursos

    <AttMetaClase(TiposBase.Tecnologia, TiposBase.Tecnologias)>
    Public NotInheritable Class Tecnologia
        Inherits ClaseBase

        ''' <summary>
        ''' Shared by every Tecnologia and filled lazily by IcoTecnologia16, so the image is decoded
        ''' at most once per process once it has been set.
        ''' </summary>
        Private Shared _IcoTecnologia16 As System.Drawing.Bitmap
        ''' <summary>
        ''' Both collection fields are assigned in the constructor, so they are set for any instance
        ''' built through New.
        ''' </summary>
        Private _TiposDatos As TiposDato
        Private _Servidores As Servidores

        Public Function Tecnologias() As Tecnologias
            ' The constructor receives a Tecnologias as parent, so the ClaseBase parent is handed
            ' back as that type.
            Return Padre()
        End Function

        Public Function Recursos() As Recursos
            Return Tecnologias.Recursos
        End Function

        Friend Function TecnologiaRow() As dsBingo.BI_TECNOLOGIASRow
            ' The base DataRow is the BI_TECNOLOGIAS row passed to the constructor, so it is
            ' returned as the typed row to reach its columns.
            Return DataRow()
        End Function

        Public Property ConnectionString As String
            Get
                Return TecnologiaRow.CONNECTION_STRING
            End Get
            Set(value As String)
                TecnologiaRow.CONNECTION_STRING = value
            End Set
        End Property

        Public Property ObtenerCamposDeSistema As Boolean
            Get
                Return TecnologiaRow.OBTENER_CAMPOS_DE_SISTEMA
            End Get
            Set(value As Boolean)
                TecnologiaRow.OBTENER_CAMPOS_DE_SISTEMA = value
            End Set
        End Property

        Public Property TipoProveedor As TiposProveedor
            Get
                ' Stored text that is not exactly one of the enum's member names (a case-sensitive
                ' comparison) falls back to SqlClient instead of failing in Enum.Parse. The setter
                ' stores value.ToString, so values written through it read back unchanged.
                Dim ty As Type = GetType(TiposProveedor)
                If ([Enum].GetNames(ty).Contains(Me.TecnologiaRow.TIPO_PROVEEDOR)) Then
                    Return [Enum].Parse(ty, Me.TecnologiaRow.TIPO_PROVEEDOR)
                Else
                    Return TiposProveedor.SqlClient
                End If
            End Get
            Set(value As TiposProveedor)
                TecnologiaRow.TIPO_PROVEEDOR = value.ToString
            End Set
        End Property

        Public Property Ansi92 As Boolean
            Get
                Return TecnologiaRow.ANSI_92
            End Get
            Set(value As Boolean)
                TecnologiaRow.ANSI_92 = value
            End Set
        End Property

        ''' <summary>
        ''' Kept private so all callers go through FormatoFecha, which makes sure the [[FECHA]]
        ''' placeholder is present.
        ''' </summary>
        Private Property MiFormatoFecha As String
            Get
                Return TecnologiaRow.FORMATO_FECHA
            End Get
            Set(value As String)
                TecnologiaRow.FORMATO_FECHA = value
            End Set
        End Property

        Private Property MiBaseDatosEsArchivo As Boolean
            Get
                ' A null column is read as False rather than raising the typed row's null error.
                If (TecnologiaRow.IsBASE_DATOS_ES_ARCHIVONull) Then
                    Return False
                Else
                    Return TecnologiaRow.BASE_DATOS_ES_ARCHIVO
                End If
            End Get
            Set(value As Boolean)
                TecnologiaRow.BASE_DATOS_ES_ARCHIVO = value
            End Set
        End Property

        Public Property AdmiteWith As Boolean
            Get
                Return TecnologiaRow.ADMITE_WITH
            End Get
            Set(value As Boolean)
                TecnologiaRow.ADMITE_WITH = value
            End Set
        End Property

        Public Overrides Function IconoPredeterminado() As System.Drawing.Bitmap
            Return IcoTecnologia16()
        End Function

        ''' <summary>
        ''' Decodes the embedded Base64 text only on the first call, while the shared field is still
        ''' Nothing. Later calls return the same cached Bitmap instance.
        ''' </summary>
        Public Shared Function IcoTecnologia16() As System.Drawing.Bitmap
            If (_IcoTecnologia16 Is Nothing) Then
                Dim img As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAALFJREFUOE+Nk0sShCAQQ1lwcFeci5sxlRnfVMSAukGa/GiglPNrrQ391lrjCC6OIvfeB2TN9T+LLUUApgQuvHSXQHJN9ZuIQHJhgeieypNFAdy1SDOdJINU/4uRQiA/jeMot2YKO8av/hVInSeRgBJxUWqXLc5HxnyVAOO5T5ctiSw3B0OIKby7AuKOiI++vr1cOEmMJCRbxgfoMb3zuJNwm8DfghO86dtH9nQ7X5GfQB87ysdRifwjXwAAAABJRU5ErkJggg=="
                Using ms As New IO.MemoryStream(Convert.FromBase64String(img))
                    ' Image.FromStream needs its stream to stay open for the image's lifetime, so
                    ' the image is copied into a new Bitmap before the Using block disposes the
                    ' MemoryStream.
                    _IcoTecnologia16 = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(ms))
                End Using
            End If
            Return _IcoTecnologia16
        End Function

        Public Property TiposDatos As TiposDato
            Get
                Return _TiposDatos
            End Get
            Set(value As TiposDato)
                _TiposDatos = value
            End Set
        End Property

        Public Property Servidores As Servidores
            Get
                Return _Servidores
            End Get
            Set(value As Servidores)
                _Servidores = value
            End Set
        End Property

        ''' <summary>
        ''' The base constructor runs first so the row and parent are in place before the child
        ''' collections are created with Me as their parent.
        ''' </summary>
        Public Sub New(ByVal padre As Tecnologias, ByVal dr As DataRow)
            MyBase.New(padre, dr)
            Servidores = New Servidores(Me)
            TiposDatos = New TiposDato(Me)
        End Sub

        Public Function BuscarServidor(servidor As String) As Servidor
            ' Exact, case-sensitive match on Nombre. Returns the first matching server, or Nothing
            ' when none matches.
            Return Me.Servidores.Where(Function(p) p.Nombre = servidor).FirstOrDefault
        End Function

        Public Property BaseDatosEsArchivo As Boolean
            Get
                ' The stored flag is combined with a name check, so a technology named "Microsoft
                ' Excel" reports True even when the column is False. The setter only writes the
                ' column, so assigning False has no visible effect while the name contains ACCESS
                ' or EXCEL.
                Return Me.MiBaseDatosEsArchivo Or Nombre.ToUpperInvariant.Contains("ACCESS") Or Nombre.ToUpperInvariant.Contains("EXCEL")
            End Get
            Set(value As Boolean)
                MiBaseDatosEsArchivo = value
            End Set
        End Property

        Public Function EsOleDb() As Boolean
            Return Me.TipoProveedor = TiposProveedor.OleDB
        End Function

        Public Property FormatoFecha As String
            Get
                ' Trimming the quotes from z gives "[[FECHA]]", the placeholder the stored format
                ' must contain. An empty format, or one such as "yyyy-MM-dd" that lacks the
                ' placeholder, reads as "'[[FECHA]]'". A format such as "#[[FECHA]]#" is returned
                ' unchanged.
                Const z As String = "'[[FECHA]]'"
                If (MiFormatoFecha = "") Then Return z
                Dim s As String = MiFormatoFecha
                If Not (s.Contains(z.Trim({"'"c}))) Then Return z
                Return s
            End Get
            Set(value As String)
                ' Nothing is rejected. Any other value without the placeholder is replaced by the
                ' quoted default, so the getter and setter agree on the same rule.
                If (value Is Nothing) Then Throw New SydadexArgumentoNulo("value")
                If (Not value.Contains("[[FECHA]]")) Then
                    MiFormatoFecha = "'[[FECHA]]'"
                Else
                    MiFormatoFecha = value
                End If
            End Set
        End Property

    End Class


    ''' <summary>
    ''' Collection node under Recursos with no row of its own (Nothing is passed as the row). Its
    ''' children come from the repository dataset's BI_TECNOLOGIAS table.
    ''' </summary>
    <AttMetaClase(TiposBase.Tecnologias, TiposBase.Recursos)>
    Public NotInheritable Class Tecnologias
        Inherits ClaseBase
        Implements IEnumerable(Of Tecnologia)

        Public Sub New(ByVal padre As Recursos)
            MyBase.New(padre, Nothing)
            Nombre = "Tecnologías"
            DefineHijos(Me.Repo.Ds.BI_TECNOLOGIAS)
        End Sub

        Public Function Recursos() As Recursos
            Return Padre()
        End Function

        Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
            ' Called by the base class for each child row, so every child is a Tecnologia whose
            ' parent is this collection.
            Return New Tecnologia(Me, dr)
        End Function

        ''' <summary>
        ''' Copies Hijos into a new list and enumerates that snapshot, so changes to Hijos during a
        ''' loop do not affect it.
        ''' </summary>
        Public Overloads Function GetEnumerator() As IEnumerator(Of Tecnologia) Implements IEnumerable(Of Tecnologia).GetEnumerator
            Dim l As New List(Of Tecnologia)
            For Each i As Tecnologia In Me.Hijos
                l.Add(i)
            Next
            Return l.GetEnumerator
        End Function

        ''' <summary>
        ''' The non-generic enumerator goes over Hijos directly, not a snapshot.
        ''' </summary>
        Public Overloads Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Hijos.GetEnumerator
        End Function

        ''' <summary>
        ''' The row is filled and added to the table before it is wrapped. It gets a fresh
        ''' repository id, an empty name and connection string, ANSI 92 and system-field reading
        ''' turned on, and the current repository's id. TIPO_PROVEEDOR is not set here.
        ''' </summary>
        Public Function NuevaTecnologia() As Tecnologia
            Dim tr As dsBingo.BI_TECNOLOGIASRow = TablaHijosNewRow()
            tr.ID_TECNOLOGIA = Repo.NuevoId
            tr.NOMBRE = ""
            tr.CONNECTION_STRING = ""
            tr.ANSI_92 = True
            tr.OBTENER_CAMPOS_DE_SISTEMA = True
            tr.ID_REPOSITORIO = Repo.Id
            TablaHijosRows.Add(tr)
            Return New Tecnologia(Me, tr)
        End Function

        Public Function Buscar(nombreTecnologia As String) As Tecnologia
            ' Exact, case-sensitive name match. Returns Nothing when no technology has that name.
            Return Me.Hijos.Where(Function(p) p.Nombre = nombreTecnologia).FirstOrDefault
        End Function

    End Class


    ''' <summary>
    ''' Tipos de dato de una tecnología.
    ''' </summary>
    <AttMetaClase(TiposBase.TipoDato, TiposBase.TiposDato)>
    Public NotInheritable Class TipoDato
        Inherits ClaseBase

        ''' <summary>
        ''' Shared icon cache for every TipoDato, filled lazily by IcoCampo16.
        ''' </summary>
        Private Shared _IcoCampo16 As System.Drawing.Bitmap

        Public Function TiposDato() As TiposDato
            Return Padre()
        End Function

        Public Function Tecnologia() As Tecnologia
            ' Walks up through the parent TiposDato, which belongs to exactly one Tecnologia.
            Return TiposDato.Tecnologia
        End Function

        Public Function Recursos() As Recursos
            Return TiposDato.Tecnologia.Recursos
        End Function

        Friend Function TipoDatoRow() As dsBingo.BI_TIPOS_DATORow
            Return DataRow()
        End Function

        Public Property TipoDatoBng As TiposDatoBNG
            Get
                ' En la variable TipoDatoBng guardo el valor del enumerador TiposDatoBNG que tiene tanto sentido como tipo de dato (y no de motor).
                Dim ty As Type = GetType(TiposDatoBNG)
                ' An unknown or misspelled stored name falls back to Caracter, which matches the
                ' String default in TipoDatoNet.
                If ([Enum].GetNames(ty).Contains(Me.TipoDatoRow.TIPO_DATO_BNG)) Then
                    Return [Enum].Parse(ty, Me.TipoDatoRow.TIPO_DATO_BNG)
                Else
                    Return TiposDatoBNG.Caracter
                End If
            End Get
            Set(value As TiposDatoBNG)
                TipoDatoRow.TIPO_DATO_BNG = value.ToString
            End Set
        End Property

        Public Property TieneCharLongitud As Boolean
            Get
                Return Me.TipoDatoRow.TIENE_CHAR_LONGITUD
            End Get
            Set(value As Boolean)
                Me.TipoDatoRow.TIENE_CHAR_LONGITUD = value
            End Set
        End Property

        Public Property TieneNumPrecision As Boolean
            Get
                Return Me.TipoDatoRow.TIENE_NUM_PRECISION
            End Get
            Set(value As Boolean)
                Me.TipoDatoRow.TIENE_NUM_PRECISION = value
            End Set
        End Property

        Public Property TieneNumEscala As Boolean
            Get
                Return Me.TipoDatoRow.TIENE_NUM_ESCALA
            End Get
            Set(value As Boolean)
                Me.TipoDatoRow.TIENE_NUM_ESCALA = value
            End Set
        End Property

        Public Overrides Function IconoPredeterminado() As System.Drawing.Bitmap
            Return IcoCampo16
        End Function

        Public Shared Function IcoCampo16() As System.Drawing.Bitmap
            If (_IcoCampo16 Is Nothing) Then
                ' Same lazy pattern as IcoTecnologia16: the image is decoded once, copied into a
                ' Bitmap so it does not depend on the disposed stream, and cached.
                Dim img As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAFdJREFUOE9jYBhEoOE/AwMpGMPpIM3EAqxqYYKEXAGyhCgDsLkG2RKcXsCniCQDsDmVZAPQDSHLAGRDyDYAZgjRBuCLSoLRSExiwpkOCCUiZHliLKKHGgCTaXSzzuAnAgAAAABJRU5ErkJgggAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA=="
                Using ms As New IO.MemoryStream(Convert.FromBase64String(img))
                    _IcoCampo16 = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(ms))
                End Using
            End If
            Return _IcoCampo16
        End Function

        Public Sub New(ByVal miTipos As TiposDato, ByVal dr As DataRow)
            MyBase.New(miTipos, dr)
        End Sub

        Public Function TipoDatoNet() As Type
            ' Maps each category to the .NET type used for values, for example Numero to Double.
            ' Any member not listed here falls through to String.
            Select Case TipoDatoBng
                Case TiposDatoBNG.Booleano
                    Return GetType(Boolean)
                Case TiposDatoBNG.Caracter
                    Return GetType(String)
                Case TiposDatoBNG.Fecha
                    Return GetType(DateTime)
                Case TiposDatoBNG.Numero
                    Return GetType(Double)
                Case Else
                    Return GetType(String)
            End Select
        End Function

        Public Overrides Function AdmiteDrag() As Boolean
            ' Data types are never offered as a drag source.
            Return False
        End Function

    End Class

    ''' <summary>
    ''' Tipos de dato de una tecnología.
    ''' </summary>
    <AttMetaClase(TiposBase.TiposDato, TiposBase.Tecnologia)>
    Public NotInheritable Class TiposDato
        Inherits ClaseBase
        Implements IEnumerable(Of TipoDato)

        ''' <summary>
        ''' Each Tecnologia creates one of these in its constructor. Its children are built from the
        ''' BI_TIPOS_DATO table through NewClaseHija.
        ''' </summary>
        Public Sub New(ByVal padre As Tecnologia)
            MyBase.New(padre, Nothing)
            Nombre = "Tipos dato"
            DefineHijos(Me.Repo.Ds.BI_TIPOS_DATO)
        End Sub

        Public Function Tecnologia() As Tecnologia
            Return Padre()
        End Function

        Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
            Return New TipoDato(Me, dr)
        End Function

        Public Overloads Function GetEnumerator() As IEnumerator(Of TipoDato) Implements IEnumerable(Of TipoDato).GetEnumerator
            Dim l As New List(Of TipoDato)
            For Each i As TipoDato In Me.Hijos
                l.Add(i)
            Next
            Return l.GetEnumerator
        End Function

        Public Overloads Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Hijos.GetEnumerator
        End Function

        Public Function TipoDatoPredeterminado() As TipoDato
            ' Returns the first type in enumeration order, or Nothing when the technology has no
            ' types.
            Return Me.FirstOrDefault
        End Function

        Public Function NuevoTipo() As TipoDato
            ' Adds a row with a fresh id and the placeholder name "Nuevo tipo". The overload below
            ' overwrites the name. TIPO_DATO_BNG is left unset, so it reads as Caracter until it
            ' is assigned.
            Dim Tr As dsBingo.BI_TIPOS_DATORow = TablaHijosNewRow()
            Tr.ID_TIPO_DATO = Repo.NuevoId
            Tr.ID_TECNOLOGIA = Id()
            Tr.NOMBRE = "Nuevo tipo"
            TablaHijosRows.Add(Tr)
            Return New TipoDato(Me, Tr)
        End Function

        Public Function NuevoTipo(ByVal nombre As String) As TipoDato
            Dim t As TipoDato = NuevoTipo()
            t.Nombre = nombre
            ' Establecemos el tipo Bng en función de si el tipo del motor contiene ciertos nombres

            If Cadena.ContieneSubString(nombre, {"int", "dec", "num", "dou", "sin", "bit", "bool", "long"}) Then
                t.TipoDatoBng = TiposDatoBNG.Numero
            ElseIf Cadena.ContieneSubString(nombre, {"date", "time"}) Then
                t.TipoDatoBng = TiposDatoBNG.Fecha
            Else
                t.TipoDatoBng = TiposDatoBNG.Caracter
            End If
            Return t
        End Function

        Public Function BuscarTipoDato(tipoDatoDB As String) As TipoDato
            ' A null or blank name returns Nothing, so no type is created for it.
            If (tipoDatoDB Is Nothing OrElse Trim(tipoDatoDB) = "") Then Return Nothing
            tipoDatoDB = Trim(tipoDatoDB)
            ' Case-insensitive comparison on the trimmed name, so " VARCHAR " finds an existing
            ' "varchar".
            For Each t As TipoDato In Me
                ' Comparamos por su nombre (caracteres)
                If (t.Nombre.ToUpperInvariant = tipoDatoDB.ToUpperInvariant) Then Return t
            Next
            ' A miss is not an error: a new type is created and added to the dataset, so this
            ' lookup can change the repository.
            Return Me.NuevoTipo(tipoDatoDB)
        End Function

        Public Function TipoPredeterminado(t As TiposDatoBNG) As String
            ' Returns the engine name of the first type in that category. When none exists, the
            ' enum member name is used, for example "Fecha".
            For Each tt As TipoDato In Me
                If (tt.TipoDatoBng = t) Then Return tt.Nombre
            Next
            Return t.ToString
        End Function

    End Class



    ''' <summary>
    ''' Class that represents the real databases in a [real] catalogo or servidor
    ''' It is used by class Catalogo
    ''' </summary>
    <AttMetaClase(TiposBase.Databases, TiposBase.Catalogo)>
    Public NotInheritable Class Databases
        Inherits ClaseBase
        Implements IEnumerable(Of DatabaseReal)

        ''' <summary>
        ''' Re-entrancy guard. While it is True, LeeHijos returns at once.
        ''' </summary>
        Private leyendo As Boolean

        Public Sub New(padre As ClaseBase)
            MyBase.New(padre, Nothing)
            Nombre = "Database"
        End Sub

        ''' <summary>
        ''' Index databases
        ''' </summary>
        Public Sub LeerBasesDatos()
            ' Setting the flag around EliminaHijos keeps any LeeHijos call made during removal
            ' from re-reading. Clearing HaLeidoHijos afterwards lets the following LeeHijos read
            ' the list again.
            leyendo = True
            EliminaHijos()
            leyendo = False
            HaLeidoHijos = False
            LeeHijos()
        End Sub

        Public Function Catalogo() As Sydadex.BI.Catalogos.Catalogo
            ' The parent can be a Catalogo or a Servidor. Only the first case yields a catalog.
            If (TypeOf Padre() Is Sydadex.BI.Catalogos.Catalogo) Then Return Padre()
            Return Nothing
        End Function

        ''' <summary>
        ''' Under a Catalogo the server comes from that catalog, and under a Servidor it is the
        ''' parent itself. Any other parent type throws.
        ''' </summary>
        Public Function Servidor() As Servidor
            If (TypeOf Padre() Is Sydadex.BI.Catalogos.Catalogo) Then
                Return Catalogo.Servidor
            ElseIf (TypeOf Padre() Is Servidor) Then
                Return Padre()
            Else
                Throw New SydadexException("Invalid state")
            End If
        End Function

        Protected Overrides Sub LeeHijos()
            If (leyendo) Then Exit Sub
            leyendo = True
            ' Errors while reading are caught so listing databases never propagates them. A
            ' message is shown only when the parent is a Servidor; under a Catalogo the failure is
            ' silent and the list stays as far as it was read.
            Try
                LeerHijos()
            Catch ex As Exception
                If (TypeOf Padre() Is Servidor) Then BoxBI.Mensaje("Problema al leer bases de datos disponibles", ex)
            End Try
            leyendo = False
        End Sub

        Public Property ConexionEsquemaBase As DralaZa.Conexion

        Private Sub LeerHijos()
            If (HaLeidoHijos) Then HaLeidoHijos = False
            If (Servidor() Is Nothing OrElse HaLeidoHijos) Then Exit Sub
            HaLeidoHijos = True
            ' Creamos la conexión
            ConexionEsquemaBase = Servidor.ConexionEsquema
            If (Catalogo IsNot Nothing AndAlso Catalogo.MostrarSoloDbPredeterminada) Then
                ' Only the connection's default catalog is added. The DatabaseReal is built with
                ' Me as parent and the local is not used afterwards.
                Dim d As New DatabaseReal(Me, ConexionEsquemaBase.CatalogoPredeterminado)
            Else
                ' Without a catalog the filter is "*", which lets every name through
                ' MatchWildCards.
                Dim filtro As String = If(Catalogo Is Nothing, "*", Catalogo.FiltroDatabases)
                ' Todas las bases de datos
                For Each nDb As String In ConexionEsquemaBase.TodosCatalogos
                    If (StringUtils.MatchWildCards(filtro, nDb)) Then
                        Dim d As New DatabaseReal(Me, nDb)
                    End If
                Next
            End If
        End Sub

        Public Function FiltroDatabases() As String
            ' Uses the node's Tipo rather than a type test. A Servidor parent, or none, gives "*".
            If Not Padre Is Nothing AndAlso Padre.Tipo = TiposBase.Catalogo Then Return CType(Padre, Catalogo).FiltroDatabases
            Return "*"
        End Function

        Public Function EsUniDb() As Boolean
            ' A single child with an empty catalog name means the connection exposes one database
            ' without a name.
            Return Hijos.Count = 1 AndAlso String.IsNullOrEmpty(CType(Hijos.First, DatabaseReal).NombreCatalogo)
        End Function

        Public Function BuscaBaseDatos(ByVal nombreBaseDatos As String) As DatabaseReal
            ' Una conexión sólo puede tener una base de datos predeterminada. El nombre puede ser nulo
            If (EsUniDb() Or String.IsNullOrEmpty(nombreBaseDatos)) Then Return Hijos.FirstOrDefault
            Return (From h As DatabaseReal In Hijos Where h.SeLlama(nombreBaseDatos)).FirstOrDefault
        End Function

        Public Overloads Function GetEnumerator() As IEnumerator(Of DatabaseReal) Implements IEnumerable(Of DatabaseReal).GetEnumerator
            ' Casts each child to DatabaseReal into a new list, so enumeration runs over a
            ' snapshot.
            Return (From h In Hijos Select CType(h, DatabaseReal)).ToList.GetEnumerator
        End Function

        Public Overloads Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Hijos.GetEnumerator
        End Function

    End Class

End Namespace
