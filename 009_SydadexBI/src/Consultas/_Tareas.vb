Imports System.Data
Imports System.Drawing
Imports System.Text
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.Db
Imports Sydadex.Framework.General
Imports Sydadex.Sql

Namespace Consultas

    ''' <summary>
    ''' Abstract unit of work with a small state model built from two flags: waiting, running,
    ''' finished, or cancelled when it is finished without ever having started. Subclasses supply
    ''' Ejecutar and Limpiar, and the base class handles timing, the status icon and the start and
    ''' finish events.
    ''' </summary>
    Public MustInherit Class TareaBase
        Public Property Prioritaria As Boolean = False
        Public Property Excepcion As Exception
        Public Property Nombre As String
        ''' <summary>
        ''' Receives the task itself so the interval can ask whether the task has finished or was
        ''' cancelled when it reports durations.
        ''' </summary>
        Public Property Intervalo As New IntervaloTareaBase(Me)
        Public Property FechaInicio As Date
        Public Property FechaFin As Date
        Public Event TareaEmpezada As EventHandler(Of SydadexEmptyEventArgs)
        Public Event EstadoCambiado As EventHandler
        Public Event TareaFinalizada As EventHandler(Of SydadexEmptyEventArgs)

#Region "Error"

        ''' <summary>
        ''' A task counts as failed whenever Ejecutar left an exception stored, whatever its type.
        ''' </summary>
        Public Overridable Function EsError() As Boolean
            Return Excepcion IsNot Nothing
        End Function

        Public Function ObjetosIncompatibles() As Boolean
            Return Excepcion IsNot Nothing AndAlso TypeOf Excepcion Is ObjetosIncompatiblesException
        End Function

#End Region

#Region "Estados"

        ''' <summary>
        ''' Gives an elapsed time only after the task has both started and finished; in any other
        ''' state the VB Nothing becomes TimeSpan.Zero.
        ''' </summary>
        Public ReadOnly Property Duracion() As TimeSpan
            Get

                If HaEmpezado And HaFinalizado Then
                    Return FechaFin - FechaInicio
                Else
                    Return Nothing
                End If

            End Get
        End Property

        ''' <summary>
        ''' Picks the icon from the state checks in priority order: running, then waiting, then
        ''' finished. A finished task that was cancelled or holds an exception gets the interrupted
        ''' icon instead of the finished one.
        ''' </summary>
        Public ReadOnly Property Icono16() As Bitmap
            Get
                Dim MiImagen As Bitmap = Nothing

                If EnEjecucion() Then
                    MiImagen = CType(Sydadex.Framework.General.Graficos.IcoEnEjecucion(), Bitmap)
                ElseIf EnEspera() Then
                    MiImagen = CType(Sydadex.Framework.General.Graficos.IcoEnEspera(), Bitmap)
                ElseIf HaFinalizado Then

                    If Not Cancelada() And Excepcion Is Nothing Then
                        MiImagen = CType(Sydadex.Framework.General.Graficos.IcoFinalizado(), Bitmap)
                    Else
                        MiImagen = CType(Sydadex.Framework.General.Graficos.IcoInterrumpido(), Bitmap)
                    End If

                End If

                ' The colour of the top-left pixel becomes transparent, so each icon bitmap is
                ' expected to have its background colour in that corner.
                MiImagen.MakeTransparent(MiImagen.GetPixel(0, 0))
                Return MiImagen
            End Get
        End Property

#End Region

#Region "Comenzar"

        Public Sub EmpezarEjecucionSincrona()
            Empezar(True)
        End Sub
        Public Sub EmpezarEjecucion()
            Empezar(False)
        End Sub
        ''' <summary>
        ''' Both the interval and the task record the start time here, and EstadoCambiado is raised
        ''' before TareaEmpezada so listeners see the new running state first.
        ''' </summary>
        Private Sub Empezar(sincrona As Boolean)

            HaEmpezado = True
            Intervalo.Inicio = DateTime.Now
            FechaInicio = DateTime.Now
            RaiseEvent EstadoCambiado(Me, EventArgs.Empty)
            RaiseEvent TareaEmpezada(Me, SydadexEmptyEventArgs.Empty)

            ' Holding Ctrl forces the synchronous path even when an asynchronous start was
            ' requested. Ejecutar then runs on the calling thread, and the finish events are
            ' raised before this method returns.
            If sincrona Or My.Computer.Keyboard.CtrlKeyDown Then

                Ejecutar(Nothing)
                Finalizar()
                ActualizarEstado()

            Else

                ' On the thread-pool path nothing here calls ActualizarEstado, so the finish
                ' events wait until a caller invokes it after Finalizar has set the flag.
                Threading.ThreadPool.QueueUserWorkItem(AddressOf Ejecutar)

            End If

        End Sub

#End Region

#Region "Finalizar"

        ''' <summary>
        ''' The lock covers only the flag write, which may come from a thread-pool thread while the
        ''' UI thread reads the state.
        ''' </summary>
        Public Sub Finalizar()
            SyncLock Me
                HaFinalizado = True
            End SyncLock
            Intervalo.Fin = Now
            FechaFin = Now
        End Sub

        ''' <summary>
        ''' AvisadoFin makes the finish notification fire at most once, however many times this is
        ''' polled after the task has finished.
        ''' </summary>
        Public Sub ActualizarEstado()

            If HaFinalizado And Not AvisadoFin Then

                AvisadoFin = True
                RaiseEvent EstadoCambiado(Me, EventArgs.Empty)
                RaiseEvent TareaFinalizada(Me, SydadexEmptyEventArgs.Empty)

            End If
        End Sub
#End Region

        ''' <summary>
        ''' The two flags encode the four states: both False means waiting, started only means
        ''' running, both True means finished, and finished only means cancelled.
        ''' </summary>
        Private HaEmpezado As Boolean = False
        Private HaFinalizado As Boolean = False
        Private AvisadoFin As Boolean = False

        Public Function Cancelada() As Boolean
            Return Not HaEmpezado And HaFinalizado
        End Function
        Public Function EnEjecucion() As Boolean
            Return HaEmpezado And Not HaFinalizado
        End Function
        Public Function EstaFinalizada() As Boolean
            Return HaFinalizado
        End Function
        Public Function EnEspera() As Boolean
            Return Not HaEmpezado And Not HaFinalizado
        End Function

        ''' <summary>
        ''' The parameter is the thread-pool state object; the synchronous path passes Nothing.
        ''' </summary>
        Public MustOverride Sub Ejecutar(o As Object)
        Public MustOverride Sub Limpiar()

    End Class

    ''' <summary>
    ''' Start and end timestamps of one task run, plus an estimate of how long the next run will
    ''' take.
    ''' </summary>
    Public Class IntervaloTareaBase

        Public Property TareaBase As TareaBase

        Public Sub New(miTareaBase As TareaBase)
            Me.TareaBase = miTareaBase
        End Sub

        Public Property Inicio As Date
        Public Property Fin As Date
        Public Property DuracionUltimaEjecucion As Integer


        ''' <summary>
        ''' Turns the previous run's seconds into an estimate: -1 gives 30, any other value under 10
        ''' gives 10, and otherwise the value is kept. For example, 4 becomes 10 and 45 stays 45.
        ''' </summary>
        Public Function SegundosEstimados() As Integer

            Select Case DuracionUltimaEjecucion
                Case -1
                    Return 30
                Case Is < 10
                    Return 10
                Case Else
                    Return DuracionUltimaEjecucion
            End Select

        End Function

        ''' <summary>
        ''' Whole seconds between start and end, only for a finished task that was not cancelled.
        ''' CInt rounds half to even, so 2.5 s gives 2.
        ''' </summary>
        Public Function Duracion() As Integer

            If Me.TareaBase.EstaFinalizada And Not Me.TareaBase.Cancelada Then
                Return CInt((Fin - Inicio).TotalSeconds)
            Else
                Return 0
            End If

        End Function

        ''' <summary>
        ''' For a running task this is the live elapsed time; cancelled and still-waiting tasks
        ''' report zero.
        ''' </summary>
        Public Function TiempoEnEjecucion() As TimeSpan

            If Me.TareaBase.Cancelada Then
                Return TimeSpan.Zero
            ElseIf Me.TareaBase.EstaFinalizada Then
                Return Fin - Inicio
            ElseIf Not Me.TareaBase.EnEjecucion Then
                Return TimeSpan.Zero
            Else
                Return Now - Inicio
            End If

        End Function

    End Class

    ''' <summary>
    ''' Loads a cube's query result into an in-memory DataSet, registers it as table "cubo" in the
    ''' catalogue, and lets SQL run against that DataSet.
    ''' </summary>
    Public Class TareaCubo
        Inherits TareaBase

        ''' <summary>
        ''' Shared across all instances; each constructor call adds its instance here once the
        ''' catalogue argument has been checked.
        ''' </summary>
        Private Shared _Auditadas As New SortableBindingList(Of TareaCubo)
        Public Shared Function Auditadas() As SortableBindingList(Of TareaCubo)
            Return TareaCubo._Auditadas
        End Function

        Public Property TareaQuery As TareaQuery

        Dim Catalogo As Catalogo
        Dim ConsultaCubo As Consulta

        Public Sub New(cat As Catalogo)
            Me.New(cat, Nothing)
        End Sub

        ''' <summary>
        ''' When a ready DataSet is supplied, no query task is created and that DataSet becomes the
        ''' cube's data directly.
        ''' </summary>
        Public Sub New(cat As Catalogo, miDataSet As DataSet)

            If cat Is Nothing Then
                Throw New SydadexArgumentoNulo("cat")
            End If

            TareaCubo.Auditadas.Add(Me)

            Catalogo = cat
            ConsultaCubo = cat.ConsultaCubo

            If miDataSet Is Nothing Then

                TareaQuery = ConsultaCubo.NuevaTareaQuery
                TareaQuery.Cubo = cat

            Else
                _ds = miDataSet
            End If

        End Sub

        Public Property Timeout As New TimeSpan(0, 10, 0)

        ''' <summary>
        ''' Ejecutar is padded so it takes at least 3000 ms in total. If building the model took
        ''' 1200 ms, Espera is 1800; if it took 3500 ms, Espera is -500 and there is no sleep.
        ''' </summary>
        Public Overrides Sub Ejecutar(o As Object)


            Dim InicioTemporizado As Date = Date.Now

            Try

                Me.Excepcion = Nothing
                CrearModeloDatos()

                Dim Espera As Integer = CInt((3000) - DateTime.Now.Subtract(InicioTemporizado).TotalMilliseconds)

                If Espera > 0 Then
                    Threading.Thread.Sleep(Espera)
                End If

                ' The row count taken right after loading becomes the baseline for later
                ' comparisons with RegistrosActuales.
                RegistrosIniciales = RegistrosActuales

            Catch ex As Exception
                ' On failure any partly built DataSet is torn down, so EjecutadoOK reports False;
                ' the exception is stored rather than rethrown.
                Limpiar()
                Me.Excepcion = ex
            Finally
                Finalizar()
            End Try

        End Sub

        ''' <summary>
        ''' Teardown order matters. Relations are cleared before tables are removed because a
        ''' DataSet will not remove a table that is still part of a relation. ToArray takes a
        ''' snapshot because the loop removes tables from the collection it walks.
        ''' </summary>
        Public Overrides Sub Limpiar()

            If ds() IsNot Nothing Then
                ds.EnforceConstraints = False
                ds.Relations.Clear()

                For Each Dt As DataTable In ds.Tables.Cast(Of Object).ToArray
                    Dt.Constraints.Clear()
                    Dt.Rows.Clear()
                    ds.Tables.Remove(Dt)
                    Dt.Dispose()
                Next

                Me.ds.Dispose()
                _ds = Nothing
            End If

            _ds = Nothing

        End Sub

        Public Function EjecutadoOK() As Boolean
            Return ds() IsNot Nothing
        End Function

        Dim _ds As System.Data.DataSet
        ''' <summary>Conjunto de datos con los datos en memoria del cubo.</summary>
        Friend Function ds() As DataSet
            Return _ds
        End Function

        ''' <summary>
        ''' Runs the query synchronously, renames its table to "cubo", and rebuilds the catalogue's
        ''' table and relation lists so they describe only this one table.
        ''' </summary>
        Private Sub CrearModeloDatos()

            TareaQuery.Ejecutar(Nothing)
            Dim dt As DataTable = TareaQuery.DataTable

            dt.TableName = "cubo"

            If _ds Is Nothing Then
                _ds = New DataSet
            End If

            _ds.Locale = System.Globalization.CultureInfo.InvariantCulture

            Catalogo.Tablas.EliminaHijos()
            Catalogo.Relaciones.EliminaHijos()
            Dim objTabla As Sydadex.BI.Catalogos.Tabla = Catalogo.Tablas.NuevaTabla(dt.TableName)

            'Añadimos la tabla al conjunto de datos
            ds.Tables.Add(dt)

            ' Each query object becomes a field of the new table. Its select clause is rewritten
            ' to read from that field, wrapped in sum() when it is an indicator; with table name T
            ' and field F an indicator gives "sum(T.F)" and a dimension gives "T.F".
            For Each objcol As ObjetoConsulta In ConsultaCubo.ObjetosConsulta

                Dim objCampo = objTabla.Campos.NuevoCampo(objcol.CampoAlias)
                Dim objObjeto = objcol.ObjetoCubo

                Dim Formato As String


                If objcol.EsIndicador Then
                    Formato = "sum({0}.{1})"
                Else
                    Formato = "{0}.{1}"
                End If

                objObjeto.ClausulaSelect = Cadena.Format(Formato, objTabla.NombreTabla, objCampo.Nombre)

            Next

        End Sub

        Public Property RegistrosIniciales As Integer
        ''' <summary>
        ''' Total rows across every table in the DataSet, or -1 when there is no DataSet, so the -1
        ''' also tells apart "not loaded" and "loaded but empty".
        ''' </summary>
        Public ReadOnly Property RegistrosActuales As Integer
            Get
                If ds() Is Nothing Then
                    Return -1
                Else
                    Return (From t As DataTable In ds.Tables Select t.Rows.Count).Sum
                End If
            End Get
        End Property

        ''' <summary>
        ''' Runs SQL against this cube's in-memory DataSet. Setting UseCachedData is a shared
        ''' setting, so it stays on for later DsCommand calls as well.
        ''' </summary>
        Public Function EjecutarConsulta(sql As String) As DataTable

            Try

                Sydadex.Db.DsCommand.UseCachedData = True
                Dim pt As DataTable = Sydadex.Db.DsCommand.ExecuteToTable(sql, ds)
                ' The copy gives the caller a separate table holding the same structure and rows.
                Return pt.Copy

            Catch ex As Exception

                Dim s As New System.Text.StringBuilder

                s.AppendLine("Ha ocurrido un error imprevisto durante la ejecución de la consulta en memoria.")
                s.AppendLine()
                s.AppendLine(ex.Message)

                ' The original exception is kept as the inner exception, under a fixed explanatory
                ' text followed by its message.
                Throw New Sydadex.Framework.General.SydadexException(s.ToString, ex)

            End Try

        End Function


    End Class

    ''' <summary>
    ''' Holds the values picked in a filter as a list of strings, or of DateTime when the data type
    ''' is a date. It converts between the pipe-separated code form and a readable, comma-separated
    ''' form.
    ''' </summary>
    Public Class SeleccionFiltro

        Dim Tipo As TiposDatoBNG

        ''' <summary>Inicializarlo con una serie de objetos, números o fechas.</summary>
        Friend Lista As New List(Of Object)

        Public Sub New(fc As FiltroConsulta)
            Me.New(fc.Texto, fc.TipoDatoOrigen)
            If fc Is Nothing Then Throw New SydadexArgumentoNulo("fc")
        End Sub

        ''' <summary>Instanciar con una cadena de texto con los códigos separados por barras "|".</summary>
        Public Sub New(miCadenaStandard As String, t As TiposDatoBNG)

            ' Tipo must be set before the loop, because EsFecha reads it to decide how each piece
            ' is parsed.
            Tipo = t

            Dim ci As System.Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
            Dim dts As Globalization.DateTimeStyles = Globalization.DateTimeStyles.None
            Dim dtt As DateTime

            If miCadenaStandard <> "" Then
                ' Codes are split on "|". For a date type each piece must match yyyyMMdd exactly
                ' in the invariant culture, and pieces that fail are dropped silently; other types
                ' keep every piece as text.
                For Each s As String In miCadenaStandard.Split("|"c)

                    If EsFecha() Then

                        'Las fechas SELECCIONADAS se tratan en formato STANDARD csharp por defecto.
                        If DateTime.TryParseExact(s, "yyyyMMdd", ci, dts, dtt) Then
                            Lista.Add(dtt)
                        End If

                    Else
                        Lista.Add(s)
                    End If

                Next
            End If

        End Sub

        ''' <summary>Instanciar con una lista de objetos humanos.</summary>
        Public Sub New(ByVal miArrayHumano As IEnumerable(Of Object), t As TiposDatoBNG)

            If miArrayHumano Is Nothing Then
                Throw New SydadexArgumentoNulo("miArrayHumano")
            End If

            Tipo = t

            For Each s As String In miArrayHumano
                If EsFecha() Then
                    Dim d As DateTime
                    If DateTime.TryParse(s, d) Then Me.Lista.Add(d)
                Else
                    Me.Lista.Add(s)
                End If
            Next

        End Sub

        ''' <summary>
        ''' Keeps insertion order, while ListaHumana sorts, so the two lists need not line up item
        ''' by item.
        ''' </summary>
        Public Function ListaCodigos() As IEnumerable(Of String)
            Return Lista.Select(Function(o) Cadena.ObjectToCode(o)).ToArray
        End Function

        Public Function CadenaCodigos() As String
            Return String.Join("|", Me.ListaCodigos)
        End Function

        Public Function CadenaHumana() As String
            Return String.Join(", ", Me.ListaHumana)
        End Function

        Public Function ListaHumana() As IEnumerable(Of String)
            Return Lista.OrderBy(Function(o)
                                     Return o
                                 End Function).Select(Function(o)
                                                          Return ObjectToString(o)
                                                      End Function).ToArray
        End Function

        Private Function EsFecha() As Boolean
            Return Tipo = TiposDatoBNG.Fecha
        End Function

        Private Function ObjectToString(o As Object) As String

            If o.GetType Is GetType(DateTime) Then
                ' Dates are shown as short dates in the current culture; every other value uses
                ' its own ToString.
                Return CDate(o).ToShortDateString
            Else
                Return o.ToString
            End If

        End Function

        ''' <summary>
        ''' Both accessors return an empty string when the list is too short, so range filters can
        ''' ask for both ends without checking Count first.
        ''' </summary>
        Public Function PrimerCodigo() As String
            If Lista.Count > 0 Then
                Return Cadena.ObjectToCode(Lista.First)
            Else
                Return ""
            End If
        End Function

        Public Function SegundoCodigo() As String
            If Lista.Count > 1 Then
                Return Cadena.ObjectToCode(Lista(1))
            Else
                Return ""
            End If
        End Function

        Public Function PrimerValorHumano() As String
            If Lista.Count > 0 Then
                Return ObjectToString(Lista(0))
            Else
                Return ""
            End If
        End Function

        Public Function SegundoValorHumano() As String
            If Lista.Count > 1 Then
                Return ObjectToString(Lista(1))
            Else
                Return ""
            End If
        End Function

    End Class

    ''' <summary>
    ''' Runs one SQL statement built from an action's code against the action's catalogue, and
    ''' records the rows affected or the error text.
    ''' </summary>
    Public Class TareaAccion
        Inherits TareaBase

        Private UltimoSQL As String
        Private Accion As Accion

        Public Property DataRow As DataRow

        Public Overrides Sub Limpiar()

        End Sub


        Public Sub New(miAccion As Accion, miCodigo As String)

            If miAccion Is Nothing Then
                Throw New SydadexArgumentoNulo("miAccion")
            End If

            Accion = miAccion
            Codigo = miCodigo
            Me.DescripcionCorta = Accion.DescripcionCorta

            If Accion.DescripcionCorta = "" Then
                Me.DescripcionCorta = Accion.Nombre
            Else
                Me.DescripcionCorta = Accion.DescripcionCorta
            End If

            Codigo = Codigo.Replace("@USER", Catalogo.Repo.NombreUsuarioConectado)

        End Sub

        Private Function Catalogo() As Catalogo
            Return Accion.Catalogo
        End Function

        Public Property DescripcionCorta As String
        Private _ResultadoCorto As String = ""
        ''' <summary>
        ''' Setting the short result also overwrites Resultado, so a fuller Resultado must be
        ''' assigned after it.
        ''' </summary>
        Public Property ResultadoCorto As String
            Get
                Return _ResultadoCorto
            End Get
            Set(value As String)
                _ResultadoCorto = value
                Me.Resultado = value
            End Set
        End Property
        Public Property Resultado As String
        Public Property Codigo As String

        ''' <summary>
        ''' Replaces a bracketed placeholder in both the SQL and the description. For example,
        ''' parameter "p" with value "5" turns "[p]" into "5" in each.
        ''' </summary>
        Public Sub EstablecerParametro(parametro As String, valor As String)
            Codigo = Codigo.Replace("[" & parametro & "]", valor)
            Me.DescripcionCorta = Me.DescripcionCorta.Replace("[" & parametro & "]", valor)
        End Sub

        Public Property Interrumpido As Boolean

        Public Overrides Sub Ejecutar(o As Object)

            Dim Inicio As Date = DateTime.Now
            FechaInicio = Date.Now
            UltimoSQL = Codigo
            Dim Filas As Integer

            ' Errors are wrapped in a SydadexException and kept rather than rethrown. Resultado is
            ' then set after ResultadoCorto so it holds the full message instead of "Error".
            Try
                Filas = Catalogo().ExecuteNonQuery(Codigo)
                Me.ResultadoCorto = Cadena.Format("{0} filas afectadas.", Filas)
            Catch ex As Exception
                Me.Excepcion = New Sydadex.Framework.General.SydadexException(ex.Message, ex)
                Me.ResultadoCorto = "Error"
                Me.Resultado = ex.Message
            End Try

            UltimoSQL += Cadena.Format("Tiempo acumulado: {0} segundos.", DateTime.Now.Subtract(Inicio).TotalSeconds.ToString("N2")) & vbCrLf & vbCrLf
            UltimoSQL += Cadena.Format("Tiempo total: {0} segundos.", DateTime.Now.Subtract(Inicio).TotalSeconds.ToString("N2")) & vbCrLf & vbCrLf

            ' Finalizar is reached whether the statement succeeded or failed, so the task always
            ' ends up finished.
            Me.Finalizar()

        End Sub

    End Class


End Namespace
