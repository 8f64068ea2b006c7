' Models dependencies between panels of a report, where each Dependencia links an origin Panel to
' a destination Panel through ids stored in a BI_DEPENDENCIAS row. A Dependencia can carry
' exceptions (ExcepcionDependencia) that each point at one query object or one query filter.
' Dependencias is the collection owned by an Informe; it creates rows, enumerates children and
' raises DependenciasCambiadas when origin, destination, flags or membership change. Resolved
' panels are cached in WithEvents fields, so deleting a panel clears the cache and renaming one
' refreshes the composed name. Exceptions resolve their ids against the origin panel's main query,
' so they depend on Origen being set.
Imports SydadexSqlClassic.sqlClassic
Imports SydadexSqlClassic.sqlClassic.Sentencia
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService
Imports Sydadex.Framework
Imports Sydadex.Framework.General
Imports System.Drawing.Bitmap
Imports System.IO

Namespace Aplicaciones
''' <summary>
''' One origin-to-destination link. Its children are exception rows from BI_EXCEPCIONES_DEPENDENCIA,
''' and its parent is the Dependencias collection.
''' </summary>
<AttMetaClase(TiposBase.Dependencia, TiposBase.Dependencias)> Public NotInheritable Class Dependencia

    Inherits ClaseBase


    ''' <summary>
    ''' Casts the parent given to the constructor, which Dependencias.NewClaseHija always supplies
    ''' as itself.
    ''' </summary>
    Public Function Dependencias() As Dependencias
        Return Padre()
    End Function

    Public Function Informe() As Informe
        Return Dependencias().Informe
    End Function

    Public Function Aplicacion() As Aplicacion
        Return Dependencias().Informe.Aplicacion
    End Function

    Private Property MiOrigen As Panel
        Get
            ' A null ID_ORIGEN yields Nothing; otherwise the id is looked up in the BI_PANELES
            ' table.
            If Not DependenciaRow.IsID_ORIGENNull Then Return BuscarPrimo(DependenciaRow.ID_ORIGEN, Repo.Ds.BI_PANELES)
            Return Nothing
        End Get
        Set(ByVal Value As Panel)
            ' Clearing stores a DB null rather than an id, so the getter above returns Nothing
            ' afterwards.
            If Value Is Nothing Then
                DependenciaRow.SetID_ORIGENNull()
            Else
                DependenciaRow.ID_ORIGEN = Value.Id
            End If
        End Set
    End Property

    Private Property MiDestino As Panel
        Get
            If Not DependenciaRow.IsID_DESTINONull Then Return BuscarPrimo(DependenciaRow.ID_DESTINO, Repo.Ds.BI_PANELES)
            Return Nothing
        End Get
        Set(ByVal Value As Panel)
            If Value Is Nothing Then
                DependenciaRow.SetID_DESTINONull()
            Else
                DependenciaRow.ID_DESTINO = Value.Id
            End If
        End Set
    End Property


    ''' <summary>
    ''' Every property of this class reads or writes this typed row directly, so changes go straight
    ''' into the dataset.
    ''' </summary>
    Friend Function DependenciaRow() As dsBingo.BI_DEPENDENCIASRow
        Return DataRow()
    End Function

    ''' <summary>
    ''' X0, Y0, X1 and Y1 pass straight through to their columns with no validation and raise no
    ''' DependenciasCambiadas.
    ''' </summary>
    Public Property X0 As Integer
        Get
            Return DependenciaRow.X0
        End Get
        Set(ByVal value As Integer)
            DependenciaRow.X0 = value
        End Set
    End Property
    Public Property Y0 As Integer
        Get
            Return DependenciaRow.Y0
        End Get
        Set(ByVal value As Integer)
            DependenciaRow.Y0 = value
        End Set
    End Property

    Public Property X1 As Integer
        Get
            Return DependenciaRow.X1
        End Get
        Set(ByVal value As Integer)
            DependenciaRow.X1 = value
        End Set
    End Property

    Public Property Y1 As Integer
        Get
            Return DependenciaRow.Y1
        End Get
        Set(ByVal value As Integer)
            DependenciaRow.Y1 = value
        End Set
    End Property

    ''' <summary>
    ''' Raw column access; the public SoloSiOrigenVisible and SoloHastaDestino wrappers add change
    ''' detection and the event.
    ''' </summary>
    Private Property MiSoloOrigenVisible As Boolean
        Get
            Return DependenciaRow.SOLO_ORIGEN_VISIBLE
        End Get
        Set(ByVal value As Boolean)
            DependenciaRow.SOLO_ORIGEN_VISIBLE = value
        End Set
    End Property

    Private Property MiSoloHastaDestino As Boolean
        Get
            Return DependenciaRow.SOLO_HASTA_DESTINO
        End Get
        Set(ByVal value As Boolean)
            DependenciaRow.SOLO_HASTA_DESTINO = value
        End Set
    End Property

    'PRECONDITION: Binding Relaciones
    Public Function ExcepcionesDependencia() As IEnumerable(Of ExcepcionDependencia)
        ' Builds a fresh list on each call; the cast holds because NewClaseHija only creates
        ' ExcepcionDependencia children.
        Dim Res As List(Of ExcepcionDependencia) = New List(Of ExcepcionDependencia)()
        For Each ExcepcionDependencia As ExcepcionDependencia In Hijos()
            Res.Add(ExcepcionDependencia)
        Next
        Return Res
    End Function

    Protected Overrides Function NewClaseHija(ByVal dr As DataRow) As ClaseBase
        Return New ExcepcionDependencia(Me, dr)
    End Function

    Public Overrides Function IconoPredeterminado() As Bitmap
        Return IcoDependencia16()
    End Function

    Private Shared _IcoDependencia16 As Bitmap

    Public Shared Function IcoDependencia16() As Bitmap

        ' Decoded lazily on first use and then shared by every instance through the Shared field.
        If _IcoDependencia16 Is Nothing Then

            Dim raw64 As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAIdJREFUOE+tk0sOwCAIRL2TF/EU3n/prgXr9EMooC2JaUzGx1DHlKg2Kv4uFwNm69FMHoYrC+oDeDJ15c4NAkiclOUB7tb7OBIyA/jmAJ1rPUxhH3IAcSnXRGEAhHl0BqLfincL0rYIg5rcU/PWeczMutaakQMG4Ic52TaDFHkX/wKWnzEd3AEBMXA4/+/BHQAAAABJRU5ErkJggg=="
            Using stream As New MemoryStream(Convert.FromBase64String(raw64))
                ' The Bitmap copy keeps the image usable after the Using block disposes the stream
                ' it was read from.
                _IcoDependencia16 = New Bitmap(Image.FromStream(stream))
            End Using

        End If

        Return _IcoDependencia16

    End Function

    'Dependencia entre UF
    Public Sub New(ByVal padre As Object, ByVal dr As DataRow)
        MyBase.New(padre, dr)
        ' Binds children to the exceptions table so that Hijos and TablaHijosNewRow work on
        ' exception rows.
        Me.DefineHijos(Repo.Ds.BI_EXCEPCIONES_DEPENDENCIA)
    End Sub

    Public Overrides Function Relacionados() As IEnumerable(Of ClaseBase)
        ' Either entry can be Nothing when that end is unset or its panel has been deleted.
        Return New List(Of ClaseBase)({Origen, Destino})
    End Function

    Public Overrides Property Nombre() As String
        Get
            ' With AutoNombre off, the stored NOMBRE is used. Otherwise the name is composed:
            ' origin "Ventas" and destination "Mapa" give "Ventas --> Mapa", and a missing end
            ' shows as "¿?".
            If Not AutoNombre Then Return DependenciaRow.NOMBRE

            Dim O As String = "¿?"
            Dim D As String = "¿?"
            If Not Origen Is Nothing Then O = Origen.Nombre
            If Not Destino Is Nothing Then D = Destino.Nombre

            Return O + " --> " + D
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then Throw New SydadexArgumentoNulo("value")
            ' Truncates to the column width; a 60-character name keeps its first 50 characters.
            ' While AutoNombre is on, the stored name is kept but not shown.
            If value.Length > 50 Then value = value.Substring(0, 50)
            DependenciaRow.NOMBRE = value
        End Set
    End Property

    Property AutoNombre As Boolean
        Get
            Return DependenciaRow.AUTO_NOMBRE
        End Get
        Set(value As Boolean)
            DependenciaRow.AUTO_NOMBRE = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning this field moves the ElementoEliminado and NombreCambiado handlers below to the
    ''' new panel.
    ''' </summary>
    WithEvents _Destino As Panel
    Public Property Destino As Panel
        Get
            ' Loads lazily from the row. A panel flagged HaSidoBorrado is dropped on every read,
            ' although its id stays in the row.
            If _Destino Is Nothing Then
                _Destino = MiDestino
            End If
            If Not _Destino Is Nothing AndAlso _Destino.HaSidoBorrado Then
                _Destino = Nothing
            End If
            Return _Destino
        End Get

        Set(ByVal Value As Panel)

            ' Re-assigning the current destination skips storage and the event, but the name
            ' refresh at the end still runs.
            If Not Value Is Destino Then

                ' A dependency cannot point a panel at itself, so choosing the origin as
                ' destination clears the destination instead.
                If Value Is Nothing Or Value Is Origen Then
                    MiDestino = Nothing
                    _Destino = Nothing
                ElseIf (Not Origen Is Nothing AndAlso Origen.PanelesBaseDependientes.Contains(Value)) _
                    Then
                    ' A panel listed in the origin's PanelesBaseDependientes is rejected by
                    ' clearing the destination; no exception is thrown and the previous value is
                    ' not kept.
                    MiDestino = Nothing
                    _Destino = Nothing
                Else
                    MiDestino = Value
                    _Destino = Value
                End If

                ' Raised even when the request was rejected and the destination ended up as
                ' Nothing.
                Dependencias.RaiseDependenciasCambiadas()
            End If

            ' The composed name depends on both ends, so it is refreshed after any assignment.
            NombreCambiado_Click()

        End Set
    End Property

    WithEvents _Origen As Panel
    Public Property Origen As Panel
        Get
            If _Origen Is Nothing Then
                _Origen = MiOrigen
            End If
            If Not _Origen Is Nothing AndAlso _Origen.HaSidoBorrado Then
                _Origen = Nothing
            End If
            Return _Origen
        End Get


        Set(ByVal Value As Panel)

            ' Mirrors the Destino setter: the origin cannot equal the destination or be a panel
            ' that lists the destination among its PanelesBaseDependientes.
            If Not Value Is Origen Then

                If (Value Is Nothing Or Value Is Destino) _
                     Then
                    MiOrigen = Nothing
                    _Origen = Nothing
                Else
                    'Controlo que no sea un panel base dependiente del destino
                    If (Value.PanelesBaseDependientes.Contains(Destino)) _
                        Then
                        ' Rejection clears the origin rather than keeping the old panel.
                        MiOrigen = Nothing
                        _Origen = Nothing
                    Else
                        MiOrigen = Value
                        _Origen = Value
                    End If
                End If

                ' Raised after any real change, including a rejection that leaves Origen as
                ' Nothing.
                Dependencias.RaiseDependenciasCambiadas()
            End If

            NombreCambiado_Click()

        End Set

    End Property

    Public Property SoloHastaDestino As Boolean
        Get
            Return MiSoloHastaDestino
        End Get
        Set(ByVal Value As Boolean)
            ' Returns early when the value is unchanged, so listeners only hear about actual
            ' changes.
            If Value = SoloHastaDestino Then Exit Property
            MiSoloHastaDestino = Value
            Dependencias.RaiseDependenciasCambiadas()
        End Set
    End Property

    Public Property SoloSiOrigenVisible As Boolean
        Get
            Return MiSoloOrigenVisible
        End Get
        Set(ByVal Value As Boolean)
            If Value = SoloSiOrigenVisible Then Exit Property
            MiSoloOrigenVisible = Value
            Dependencias.RaiseDependenciasCambiadas()
        End Set
    End Property

#Region "Eventos de Destino y Origen"

    ''' <summary>
    ''' Only the cache is cleared; the id stays in the row, and the getter reloads it and discards
    ''' it through HaSidoBorrado.
    ''' </summary>
    Private Sub _Destino_ElementoEliminado() Handles _Destino.ElementoEliminado
        _Destino = Nothing
    End Sub

    ''' <summary>
    ''' Keeps the composed "origin --&gt; destination" name current when either panel is renamed.
    ''' </summary>
    Private Sub _Destino_NombreCambiado() Handles _Destino.NombreCambiado
        NombreCambiado_Click()
    End Sub

    Private Sub _Origen_ElementoEliminado() Handles _Origen.ElementoEliminado
        _Origen = Nothing
    End Sub

    Private Sub _Origen_NombreCambiado() Handles _Origen.NombreCambiado
        NombreCambiado_Click()
    End Sub

#End Region

#Region "Excepciones"


    Public Sub LimpiarExcepciones()
        ' ToArray snapshots the children because EliminaElemento removes them during the loop.
        ' This deletes exceptions whose object and filter both fail to resolve, such as after the
        ' origin changes.
        For Each e As ExcepcionDependencia In ExcepcionesDependencia().ToArray
            If e.ObjetoConsulta Is Nothing And e.FiltroConsulta Is Nothing Then e.EliminaElemento()
        Next
    End Sub

    Private Function NuevaExcepcion() As ExcepcionDependencia
        ' The new row gets a fresh id, is linked by ID_DEPENDENCIA and is added to the table
        ' before being wrapped. It points at nothing until a caller sets ObjetoConsulta or
        ' FiltroConsulta.
        Dim ExcepcionDependencia As dsBingo.BI_EXCEPCIONES_DEPENDENCIARow = TablaHijosNewRow()
        ExcepcionDependencia.ID_EXCEPCION_DEPENDENCIA = Repo.NuevoId()
        ExcepcionDependencia.ID_DEPENDENCIA = Id()
        TablaHijosRows().Add(ExcepcionDependencia)
        Return New ExcepcionDependencia(Me, ExcepcionDependencia)
    End Function


    ''' <summary>
    ''' Compares by reference and removes every matching exception, so duplicates are all deleted.
    ''' </summary>
    Public Sub EliminaExcepcion(ByVal oc As ObjetoConsulta)

        For Each e As ExcepcionDependencia In ExcepcionesDependencia().ToArray
            If e.ObjetoConsulta Is oc Then
                e.EliminaElemento()
            End If
        Next

    End Sub

    Public Sub EliminaExcepcion(ByVal f As FiltroConsulta)

        For Each e As ExcepcionDependencia In ExcepcionesDependencia().ToArray
            If e.FiltroConsulta Is f Then
                e.EliminaElemento()
            End If
        Next

    End Sub


    ''' <summary>
    ''' Does not check for an existing exception for oc, so calling it twice creates two rows for
    ''' the same object.
    ''' </summary>
    Public Function NuevaExcepcion(ByVal oc As ObjetoConsulta) As ExcepcionDependencia
        Dim E As ExcepcionDependencia = NuevaExcepcion()
        E.ObjetoConsulta = oc
        Return E
    End Function

    Public Function NuevaExcepcion(ByVal f As FiltroConsulta) As ExcepcionDependencia
        Dim E As ExcepcionDependencia = NuevaExcepcion()
        E.FiltroConsulta = f
        Return E
    End Function


    Public Function EsExcepcion(ByVal oc As ObjetoConsulta) As Boolean
        ' Rebuilds the exception list on each call, so the cost grows linearly with the number of
        ' exceptions.
        Return ObjetosConsultasExceptuados.Contains(oc)
    End Function

    Public Function EsExcepcion(ByVal f As FiltroConsulta) As Boolean
        Return FiltrosConsultasExceptuados.Contains(f)
    End Function

    ''' <summary>
    ''' Only exceptions whose filter resolves are included; ones pointing at an object or at nothing
    ''' are skipped.
    ''' </summary>
    Public Function FiltrosConsultasExceptuados() As IEnumerable(Of FiltroConsulta)
        Return (From e As ExcepcionDependencia In ExcepcionesDependencia() _
                Where Not e.FiltroConsulta Is Nothing Select e.FiltroConsulta).ToList
    End Function

    Public Function ObjetosConsultasExceptuados() As IEnumerable(Of ObjetoConsulta)
        Return (From e As ExcepcionDependencia In ExcepcionesDependencia() _
                 Where Not e.ObjetoConsulta Is Nothing Select e.ObjetoConsulta).ToList
    End Function
#End Region

End Class

''' <summary>
''' The per-report collection of dependencies. It has no row of its own, and its children come from
''' BI_DEPENDENCIAS.
''' </summary>
<AttMetaClase(TiposBase.Dependencias, TiposBase.Informe)> Public NotInheritable Class Dependencias
    Inherits ClaseBase
    Implements IEnumerable(Of Dependencia)

    Public Sub New(ByVal padre As Informe)
        ' Passing Nothing as the row makes this a purely structural node; its name is fixed right
        ' after.
        MyBase.New(padre, Nothing)
        Me.Nombre = "Dependencias"
        Me.DefineHijos(Repo.Ds.BI_DEPENDENCIAS)
    End Sub

    Public Function Informe() As Informe
        Return Padre()
    End Function

    Protected Overrides Function NewClaseHija(ByVal dr As DataRow) As ClaseBase
        Return New Dependencia(Me, dr)
    End Function

    ''' <summary>
    ''' Returns an enumerator over a copy, so callers may delete dependencies while iterating.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator(Of Dependencia) Implements System.Collections.Generic.IEnumerable(Of Dependencia).GetEnumerator
        'PRECONDITION: Binding Relaciones
        Dim Deps As List(Of Dependencia) = New List(Of Dependencia)()
        For Each Dependencia As Dependencia In Hijos()
            Deps.Add(Dependencia)
        Next
        Return Deps.GetEnumerator
    End Function

    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        ' The non-generic enumerator walks Hijos directly without copying.
        Return Hijos.GetEnumerator
    End Function

    Public Event DependenciasCambiadas As EventHandler

    Friend Sub RaiseDependenciasCambiadas()
        RaiseEvent DependenciasCambiadas(Me, EventArgs.Empty)
    End Sub

    Public Overrides Sub HijoEliminado()
        ' Listeners are notified before the base class finishes its own handling.
        RaiseDependenciasCambiadas()
        MyBase.HijoEliminado()
    End Sub

    Public Function NuevaDependencia() As Dependencia
        ' Creating a new dependency first deletes existing ones missing an origin or destination.
        ' That includes one created by an earlier call whose ends were never set.
        EliminarObsoletas()
        Dim D As dsBingo.BI_DEPENDENCIASRow = TablaHijosNewRow()
        D.ID_DEPENDENCIA = Repo.NuevoId()
        D.ID_INFORME = Informe.Id()
        D.SOLO_ORIGEN_VISIBLE = False
        D.SOLO_HASTA_DESTINO = False
        ' The default name embeds the new id; id 42 gives "Dep. 42". No DependenciasCambiadas is
        ' raised for the creation.
        D.NOMBRE = "Dep. " & D.ID_DEPENDENCIA
        TablaHijosRows().Add(D)
        Dim Res As New Dependencia(Me, D)
        Return Res
    End Function

    Public Sub EliminarObsoletas()
        ' ToList materializes the matches first because EliminaElemento changes the children being
        ' enumerated.
        Call (From d As Dependencia In Me Where d.Origen Is Nothing Or d.Destino Is Nothing).ToList.ForEach(
        Sub(d As Dependencia)
            d.EliminaElemento()
        End Sub)
    End Sub

End Class

''' <summary>
''' One exception under a Dependencia, pointing at either a query object or a query filter of the
''' origin panel's main query.
''' </summary>
<AttMetaClase(TiposBase.ExcepcionDependencia, TiposBase.Dependencia)> Public NotInheritable Class ExcepcionDependencia
    Inherits ClaseBase

    Public Function Dependencia() As Dependencia
        Return Padre()
    End Function

    Public Function Informe() As Informe
        Return Dependencia.Informe
    End Function

    Public Function Aplicacion() As Aplicacion
        Return Dependencia.Informe.Aplicacion
    End Function

    Private Property MiFiltroConsulta As FiltroConsulta
        Get
            ' The filter id is resolved within the origin's ConsultaPrincipal, so changing the
            ' origin can make it stop resolving.
            If Not ExcepcionDependenciaRow.IsID_FILTRO_CONSULTANull Then Return BuscarPrimo(ConsultaOrigen(), ExcepcionDependenciaRow.ID_FILTRO_CONSULTA, Repo.Ds.BI_FILTROS_CONSULTAS)
            Return Nothing
        End Get
        Set(Value As FiltroConsulta)
            If Value Is Nothing Then
                ExcepcionDependenciaRow.SetID_FILTRO_CONSULTANull()
            Else
                ExcepcionDependenciaRow.ID_FILTRO_CONSULTA = Value.Id
            End If
        End Set
    End Property

    Private Property MiObjetoConsulta As ObjetoConsulta
        Get
            If Not ExcepcionDependenciaRow.IsID_OBJETO_CONSULTANull Then Return BuscarPrimo(ConsultaOrigen(), ExcepcionDependenciaRow.ID_OBJETO_CONSULTA, Repo.Ds.BI_OBJETOS_CONSULTA)
            Return Nothing
        End Get
        Set(Value As ObjetoConsulta)
            If Value Is Nothing Then
                ExcepcionDependenciaRow.SetID_OBJETO_CONSULTANull()
            Else
                ExcepcionDependenciaRow.ID_OBJETO_CONSULTA = Value.Id
            End If
        End Set
    End Property

    Friend Function ExcepcionDependenciaRow() As dsBingo.BI_EXCEPCIONES_DEPENDENCIARow
        Return DataRow()
    End Function


    Public Sub New(ByVal padre As Dependencia, ByVal dr As DataRow)
        MyBase.New(padre, dr)
    End Sub

    ''' <summary>
    ''' Returns Nothing when the dependency has no live origin.
    ''' </summary>
    Private Function ConsultaOrigen() As Consulta
        If Not Dependencia.Origen Is Nothing Then
            Return Dependencia.Origen.ConsultaPrincipal()
        End If
        Return Nothing
    End Function

    Public Property ObjetoConsulta As ObjetoConsulta
        Get
            Return MiObjetoConsulta
        End Get
        Set(Value As ObjetoConsulta)

            ' The object and filter are mutually exclusive. Setting an object clears the filter,
            ' while setting Nothing leaves the filter untouched.
            MiObjetoConsulta = Value

            If Not Value Is Nothing Then
                MiFiltroConsulta = Nothing
            End If

            ' The name and icon come from whichever target is set, so both are refreshed after
            ' each change.
            NombreCambiado_Click()
            ActualizarIcono()

        End Set
    End Property

    Public Property FiltroConsulta As FiltroConsulta
        Get
            Return MiFiltroConsulta
        End Get
        Set(Value As FiltroConsulta)

            ' Mirror of ObjetoConsulta: a non-null filter clears the object.
            MiFiltroConsulta = Value

            If Not Value Is Nothing Then
                MiObjetoConsulta = Nothing
            End If

            NombreCambiado_Click()
            ActualizarIcono()

        End Set
    End Property

    Public Overrides Function IconoElemento() As System.Drawing.Bitmap
        ' Prefers the object's icon, then the filter's, then the base icon when neither resolves.
        If Not ObjetoConsulta Is Nothing Then Return ObjetoConsulta.Ico16
        If Not FiltroConsulta Is Nothing Then Return FiltroConsulta.Ico16
        Return MyBase.IconoElemento()
    End Function

    Public Overrides Property Nombre As String
        Get
            If Not ObjetoConsulta Is Nothing Then Return ObjetoConsulta.Nombre
            If Not FiltroConsulta Is Nothing Then Return FiltroConsulta.Nombre
            ' Shown when neither target resolves; LimpiarExcepciones deletes such entries.
            Return "error"
        End Get
        Set(value As String)

        End Set
    End Property

End Class

End Namespace
