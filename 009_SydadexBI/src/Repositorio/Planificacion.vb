' Wraps rows of the BI_PLANIFICACIONES table as schedule objects grouped under a user.
' Planificacion reads and writes each column through PlanificacionRow, which casts its base
' DataRow to the typed row. Null date columns come back as Nothing, and an unrecognised frequency
' comes back as Semanal. Weekday and day-of-month selections are stored as strings of "0"/"1"
' characters. Planificaciones takes a Usuario as parent, passes the table to DefineHijos, wraps
' each row through NewClaseHija, and creates new rows with fresh ids; Guardar clears the
' next-update date before handing the object to the repository.
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService

Namespace Repositorio

    ''' <summary>
    ''' One schedule, whose parent must be a Planificaciones collection; every property below goes
    ''' straight to the underlying typed row.
    ''' </summary>
    <AttMetaClase(TiposBase.Planificacion, TiposBase.Planificaciones)>
    Public NotInheritable Class Planificacion
        Inherits ClaseBase
        Public Function Planificaciones() As Planificaciones
            ' CType throws InvalidCastException if the parent object is not a Planificaciones, so
            ' the Usuario and Seguridad methods depend on this parent type.
            Return CType(Padre(), Repositorio.Planificaciones)
        End Function
        Public Function Usuario() As Usuario
            Return Planificaciones.Usuario
        End Function
        Public Function Seguridad() As Seguridad
            Return Planificaciones.Usuario.Seguridad()
        End Function
        Friend Function PlanificacionRow() As dsBingo.BI_PLANIFICACIONESRow
            ' Every property reads and writes through this cast, so the wrapped DataRow must come
            ' from the BI_PLANIFICACIONES table.
            Return CType(DataRow(), dsBingo.BI_PLANIFICACIONESRow)
        End Function

        Public Property Frecuencia As TiposFrecuencia
            Get
                Dim tfrecuencia = GetType(TiposFrecuencia)
                ' The name check runs before Parse because Enum.Parse throws on text that is not a
                ' member name; with the check, bad text falls through to the default instead of
                ' raising.
                If [Enum].GetNames(tfrecuencia).Contains(PlanificacionRow.FRECUENCIA) Then
                    Return CType([Enum].Parse(tfrecuencia, PlanificacionRow.FRECUENCIA), TiposFrecuencia)
                Else
                    ' Any stored text that is not exactly one of the TiposFrecuencia names is
                    ' reported as Semanal, so an unreadable value looks the same as a weekly
                    ' schedule.
                    Return TiposFrecuencia.Semanal
                End If
            End Get
            Set(value As TiposFrecuencia)
                ' Stores the member name, which is the exact form the getter's name check accepts.
                PlanificacionRow.FRECUENCIA = value.ToString
            End Set
        End Property
        Public Property NumDiasDiario As Integer
            Get
                Return PlanificacionRow.NUM_DIAS_DIARIO
            End Get
            Set(value As Integer)
                PlanificacionRow.NUM_DIAS_DIARIO = value
            End Set
        End Property
        ''' <summary>
        ''' Raw weekday mask text; only the DiasSemana property interprets it.
        ''' </summary>
        Private Property MiDiasSemana As String
            Get
                Return PlanificacionRow.DIAS_SEMANA
            End Get
            Set(value As String)
                PlanificacionRow.DIAS_SEMANA = value
            End Set
        End Property
        Private Property MiDiasMes As String
            Get
                Return PlanificacionRow.DIAS_MES
            End Get
            Set(value As String)
                PlanificacionRow.DIAS_MES = value
            End Set
        End Property
        ''' <summary>
        ''' Backing value for FechaUnaVez; a null FECHA is reported as Nothing.
        ''' </summary>
        Private Property MiFecha As Date
            Get
                If PlanificacionRow.IsFECHANull Then
                    ' Nothing converts to Date.MinValue, so a null column cannot be told apart
                    ' from a stored minimum date.
                    Return Nothing
                Else
                    Return PlanificacionRow.FECHA
                End If
            End Get
            Set(value As Date)
                PlanificacionRow.FECHA = value
            End Set
        End Property
        Public Property Hora As Date
            Get
                ' Same null handling as MiFecha: a null HORA is returned as Date.MinValue.
                If PlanificacionRow.IsHORANull Then
                    Return Nothing
                Else
                    Return PlanificacionRow.HORA
                End If
            End Get
            Set(value As Date)
                PlanificacionRow.HORA = value
            End Set
        End Property

        Public Property GuardadoEnRepo As Boolean
            Get
                Return PlanificacionRow.GUARDADO_EN_REPO
            End Get
            Set(value As Boolean)
                PlanificacionRow.GUARDADO_EN_REPO = value
            End Set
        End Property

        Public Property RutaDocumento As String
            Get
                Return PlanificacionRow.RUTA_DOCUMENTO
            End Get
            Set(value As String)
                PlanificacionRow.RUTA_DOCUMENTO = value
            End Set
        End Property

        Public Property EnviarEmail As Boolean
            Get
                Return PlanificacionRow.ENVIAR_EMAIL
            End Get
            Set(value As Boolean)
                PlanificacionRow.ENVIAR_EMAIL = value
            End Set
        End Property

        Public Property EmailDe As String
            Get
                Return PlanificacionRow.EMAIL_DE
            End Get
            Set(value As String)
                PlanificacionRow.EMAIL_DE = value
            End Set
        End Property

        Public Property EmailA As String
            Get
                Return PlanificacionRow.EMAIL_A
            End Get
            Set(value As String)
                PlanificacionRow.EMAIL_A = value
            End Set
        End Property

        Public Property EmailAsunto As String
            Get
                Return PlanificacionRow.EMAIL_ASUNTO
            End Get
            Set(value As String)
                PlanificacionRow.EMAIL_ASUNTO = value
            End Set
        End Property

        Public Property EmailContenido As String
            Get
                Return PlanificacionRow.EMAIL_CONTENIDO
            End Get
            Set(value As String)
                PlanificacionRow.EMAIL_CONTENIDO = value
            End Set
        End Property

        Public Property AdjuntarDocumento As Boolean
            Get
                Return PlanificacionRow.ADJUNTAR_DOCUMENTO
            End Get
            Set(value As Boolean)
                PlanificacionRow.ADJUNTAR_DOCUMENTO = value
            End Set
        End Property

        Public Property Activa As Boolean
            Get
                Return PlanificacionRow.ACTIVA
            End Get
            Set(value As Boolean)
                PlanificacionRow.ACTIVA = value
            End Set
        End Property

        ''' <summary>
        ''' Like the other nullable dates here, a null column reads as Date.MinValue.
        ''' </summary>
        Public Property FechaInicioUltimaActualizacion() As Date
            Get
                If PlanificacionRow.IsFECHA_INICIO_ULTIMA_ACTUALIZACIONNull Then
                    Return Nothing
                Else
                    Return PlanificacionRow.FECHA_INICIO_ULTIMA_ACTUALIZACION
                End If
            End Get
            Set(value As Date)
                PlanificacionRow.FECHA_INICIO_ULTIMA_ACTUALIZACION = value
            End Set
        End Property

        Public Property FechaFinUltimaActualizacion() As Date
            Get
                If PlanificacionRow.IsFECHA_FIN_ULTIMA_ACTUALIZACIONNull Then
                    Return Nothing
                Else
                    Return PlanificacionRow.FECHA_FIN_ULTIMA_ACTUALIZACION
                End If
            End Get
            Set(value As Date)
                PlanificacionRow.FECHA_FIN_ULTIMA_ACTUALIZACION = value
            End Set
        End Property

        Public Property OkUltimaActualizacion() As Boolean
            Get
                Return PlanificacionRow.OK_ULTIMA_ACTUALIZACION
            End Get
            Set(value As Boolean)
                PlanificacionRow.OK_ULTIMA_ACTUALIZACION = value
            End Set
        End Property

        ''' <summary>
        ''' Guardar nulls this column on every save, so after an edit it reads as Date.MinValue
        ''' until something sets it again.
        ''' </summary>
        Public Property FechaProximaActualizacion() As Date
            Get
                If PlanificacionRow.IsFECHA_PROXIMA_ACTUALIZACIONNull Then
                    Return Nothing
                Else
                    Return PlanificacionRow.FECHA_PROXIMA_ACTUALIZACION
                End If
            End Get
            Set(value As Date)
                PlanificacionRow.FECHA_PROXIMA_ACTUALIZACION = value
            End Set
        End Property

        Public Property IdDocumento As Integer
            Get
                Return PlanificacionRow.ID_DOCUMENTO
            End Get
            Set(value As Integer)
                PlanificacionRow.ID_DOCUMENTO = value
            End Set
        End Property

        Public Property ActualizacionEnMarcha As Boolean
            Get
                Return PlanificacionRow.ACTUALIZACION_EN_MARCHA
            End Get
            Set(value As Boolean)
                PlanificacionRow.ACTUALIZACION_EN_MARCHA = value
            End Set
        End Property

        Public Sub New(ByVal padre As Repositorio.Planificaciones, ByVal r As System.Data.DataRow)
            MyBase.New(padre, r)
        End Sub

        ''' <summary>
        ''' Exposes the seven-character mask as seven booleans, one per character position.
        ''' </summary>
        Public Property DiasSemana As IEnumerable(Of Boolean)
            Get
                Dim dias As New List(Of Boolean)
                For i = 0 To 6
                    ' Any mask whose length is not exactly 7 yields seven False values. For
                    ' example, "1010000" gives True, False, True, False, False, False, False.
                    If MiDiasSemana.Length = 7 Then
                        ' Only the character "1" counts as selected; any other character reads as
                        ' False.
                        dias.Add(MiDiasSemana.Substring(i, 1) = "1")
                    Else
                        dias.Add(False)
                    End If
                Next
                Return dias
            End Get
            Set(value As IEnumerable(Of Boolean))
                Dim newDias As String = ""
                ' Count enumerates the sequence. A value with other than 7 elements is stored as
                ' "0000000". With exactly 7 elements, {True, False, True, False, False, False,
                ' False} builds "1010000".
                If value.Count = 7 Then
                    For i = 0 To 6
                        newDias &= IIf(value.ElementAt(i), "1", "0")
                    Next
                Else
                    newDias = "0000000"
                End If
                MiDiasSemana = newDias
            End Set
        End Property
        ''' <summary>
        ''' The same encoding as DiasSemana, but with 31 positions; a mask of any other length reads
        ''' as 31 False values.
        ''' </summary>
        Public Property DiasMes As IEnumerable(Of Boolean)
            Get
                Dim dias As New List(Of Boolean)
                For i = 0 To 30
                    If MiDiasMes.Length = 31 Then
                        dias.Add(MiDiasMes.Substring(i, 1) = "1")
                    Else
                        dias.Add(False)
                    End If
                Next
                Return dias
            End Get
            Set(value As IEnumerable(Of Boolean))
                Dim newDias As String = ""
                If value.Count = 31 Then
                    For i = 0 To 30
                        newDias &= IIf(value.ElementAt(i), "1", "0")
                    Next
                Else
                    ' Space(31) with spaces replaced gives thirty-one "0" characters, so an input
                    ' of the wrong length clears every day.
                    newDias = Space(31).Replace(" ", "0")
                End If
                MiDiasMes = newDias
            End Set
        End Property

        Public Sub Guardar()
            ' The next-update date is set to null before saving, so every saved change is
            ' persisted without the previously computed next date.
            PlanificacionRow.SetFECHA_PROXIMA_ACTUALIZACIONNull()
            ' The result of GuardarCambios is passed straight to BoxBI.Mensaje for display.
            BoxBI.Mensaje(Repo.GuardarCambios(Me))
        End Sub

        Public Property FechaUnaVez As Date
            Get
                ' Comparing with Nothing tests for Date.MinValue, which covers a null FECHA. Such
                ' a schedule reports today's date, while the column itself stays unset until the
                ' setter runs.
                If MiFecha = Nothing Then
                    Return Date.Today
                Else
                    Return MiFecha
                End If
            End Get
            Set(value As Date)
                MiFecha = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Per-user collection of schedules. It has no data row of its own, and its children are built
    ''' from the BI_PLANIFICACIONES table.
    ''' </summary>
    <AttMetaClase(TiposBase.Planificaciones, TiposBase.Usuario)>
    Public NotInheritable Class Planificaciones
        Inherits ClaseBase
        Implements IEnumerable(Of Planificacion)

        Public Sub New(ByVal padre As Repositorio.Usuario)
            ' Passes Nothing as the row because the collection itself maps to no table row.
            MyBase.New(padre, Nothing)
            Me.Nombre = "Planificaciones"

            DefineHijos(Repo.Ds.BI_PLANIFICACIONES)
        End Sub
        Public Function Usuario() As Usuario
            Return CType(Padre, Repositorio.Usuario)
        End Function
        ''' <summary>
        ''' Factory used by the base class to wrap each child row as a Planificacion.
        ''' </summary>
        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            Return New Planificacion(Me, dr)
        End Function
        ''' <summary>
        ''' Copies the children into a new typed list. The For Each casts each child to
        ''' Planificacion and throws if a child is of another type.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator(Of Planificacion) Implements IEnumerable(Of Planificacion).GetEnumerator
            Dim res As New List(Of Planificacion)
            For Each p As Planificacion In Hijos()
                res.Add(p)
            Next
            Return res.GetEnumerator
        End Function
        ''' <summary>
        ''' The non-generic path enumerates Hijos directly, without the typed copy.
        ''' </summary>
        Public Function GetEnumerator1() As IEnumerator
            Return Hijos.GetEnumerator
        End Function
        Private Function IEnumerable_GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return GetEnumerator1()
        End Function
        Public Function NuevaPlanificacion() As Planificacion
            ' The row is filled with a new id from the repository, the owning user's id and an
            ' empty name, and it is added to the table before the wrapper is returned. The wrapper
            ' is built directly, not through NewClaseHija.
            Dim fila As dsBingo.BI_PLANIFICACIONESRow = TablaHijosNewRow()
            fila.ID_PLANIFICACION = Repo().NuevoId
            fila.ID_USUARIO = Usuario.Id
            fila.NOMBRE = ""
            TablaHijosRows.Add(fila)
            Return New Planificacion(Me, fila)
        End Function
        ''' <summary>
        ''' Reports whether another schedule already has the given name. Pass the schedule being
        ''' renamed as excepcion so it does not match itself, or Nothing when checking a new name.
        ''' </summary>
        Public Function YaExiste(ByVal nombre As String, ByVal excepcion As Planificacion) As Boolean
            For Each p As Planificacion In Me
                ' The And operator evaluates both sides; the reference check on its own excludes
                ' only the excepcion instance.
                If p IsNot excepcion And p.Nombre = nombre Then Return True
            Next
            Return False
        End Function
        ''' <summary>
        ''' Linear search by Id; returns Nothing when no schedule matches.
        ''' </summary>
        Public Function BuscarPlanificacion(ByVal id As Integer) As Planificacion
            For Each p As Planificacion In Me
                If p.Id = id Then Return p
            Next
            Return Nothing
        End Function

    End Class

End Namespace
