Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.SydadexService

Namespace Aplicaciones
    ''' <summary>
    ''' A panel of an informe (a BI_PANELES row): a group that divides its sub-panels, or a base panel that shows
    ''' its queries' data with its series, actions and properties.
    ''' </summary>
    <AttMetaClase(TiposBase.Panel, TiposBase.Paneles)>
    Public NotInheritable Class Panel
        Inherits ClaseBase

        ''' <summary>
        ''' Raised only through RaiseConsultaCambiada; nothing in this class raises it on its own.
        ''' </summary>
        Public Event ConsultaCambiada As EventHandler

        Public ReadOnly Property Consultas As Global.Sydadex.BI.Consultas.Consultas
        Public ReadOnly Property Series As Series
        Public ReadOnly Property AccionesPanel As AccionesPanel
        Public ReadOnly Property Propiedades As Global.Sydadex.BI.Recursos.Propiedades

        ''' <summary>
        ''' The four collections get their backing fields before DefineHijos runs. When the base
        ''' class makes children through NewClaseHija, each child is a Panel whose constructor
        ''' repeats these steps for its own rows.
        ''' </summary>
        Public Sub New(ByVal padre As ClaseBase, ByVal dr As DataRow)
            MyBase.New(padre, dr)
            _Consultas = New Global.Sydadex.BI.Consultas.Consultas(Me)
            _Series = New Series(Me)
            _AccionesPanel = New AccionesPanel(Me)
            _Propiedades = New Global.Sydadex.BI.Recursos.Propiedades(Me)
            DefineHijos(Repo.Ds.BI_PANELES)
        End Sub

        ''' <summary>
        ''' A panel's children are always panels, whether group or base.
        ''' </summary>
        Protected Overrides Function NewClaseHija(ByVal dr As DataRow) As ClaseBase
            Return New Panel(Me, dr)
        End Function

        ''' <summary>
        ''' Casts the row to the typed BI_PANELES row; every setting below reads and writes through
        ''' it.
        ''' </summary>
        Friend Function PanelRow() As dsBingo.BI_PANELESRow
            Return CType(DataRow(), dsBingo.BI_PANELESRow)
        End Function

        Public Function Informe() As Informe
            ' Climbs to the nearest ancestor of kind Paneles and asks it for the informe. The cast
            ' fails if that ancestor is not a Paneles.
            Return CType(Ascendiente(TiposBase.Paneles), Paneles).Informe
        End Function

        Public Property Catalogo() As Catalogos.Catalogo
            Get
                ' A null ID means the panel follows the informe's effective catalog. Otherwise the
                ' effective application is searched first, then the global repository. For
                ' example, ID 7 that the application lacks is looked up with
                ' Repo.Catalogos.BuscaCatalogo(7), and the result is Nothing if neither has it.
                If PanelRow.IsID_CATALOGONull Then Return Informe.CatalogoEfectivo
                Dim id = PanelRow.ID_CATALOGO
                Return If(Informe.AplicacionEfectiva?.BuscarCatalogo(id), Repo.Catalogos.BuscaCatalogo(id))
            End Get
            Set(value As Catalogos.Catalogo)
                ' Assigning Nothing nulls the column, so the panel follows the informe's catalog
                ' again.
                If value Is Nothing Then PanelRow.SetID_CATALOGONull() Else PanelRow.ID_CATALOGO = value.Id
            End Set
        End Property

        ''' <summary>The size the panel was last shown at in its report (ANCHO_APLICACION x ALTO_APLICACION).</summary>
        Public Property Size As Size
            Get
                ' Null columns read as 0, so a panel never shown has size 0 x 0.
                Return New Size(Valor("ANCHO_APLICACION", 0), Valor("ALTO_APLICACION", 0))
            End Get
            Set(value As Size)
                PanelRow.ANCHO_APLICACION = value.Width
                PanelRow.ALTO_APLICACION = value.Height
            End Set
        End Property

        Public Function EsBase() As Boolean
            ' IsNull is tested first because reading a null column through the typed accessor
            ' throws StrongTypingException. A null reads as False.
            Return Not PanelRow.IsNull("ES_BASE") AndAlso PanelRow.ES_BASE
        End Function

        Public Function EsPanelAdHocPrinicpal() As Boolean
            Return Not PanelRow.IsNull("ES_PANEL_AD_HOC_PRINICPAL") AndAlso PanelRow.ES_PANEL_AD_HOC_PRINICPAL
        End Function

        Public Property TipoPresentacion As TiposPresentacion
            Get
                Dim t As TiposPresentacion
                ' The value is stored as the enum name. A null or unparseable text gives Tabla.
                ' Enum.TryParse also accepts a number, so text "1" yields the member with value 1.
                Return If(Not PanelRow.IsNull("TIPO_PRESENTACION") AndAlso [Enum].TryParse(PanelRow.TIPO_PRESENTACION, t), t, TiposPresentacion.Tabla)
            End Get
            Set(value As TiposPresentacion)
                PanelRow.TIPO_PRESENTACION = value.ToString
            End Set
        End Property

#Region "Propiedades"

        Public Event PlantillaCambiada As EventHandler
        Public Event MaximizadoCambiado As EventHandler
        Public Event InformeAdHocCreado As EventHandler(Of SydadexInformeEventArgs)

        ''' <summary>A setting of the panel's row; a null column reads as the given default.</summary>
        Private Function Valor(Of T)(ByVal columna As String, ByVal predeterminado As T) As T
            ' With a default of True and a null AUTONOMBRE column, the result is True. A non-null
            ' value is converted from Object to T with CType.
            Return If(PanelRow.IsNull(columna), predeterminado, CType(PanelRow(columna), T))
        End Function

        Private Function ValorEnum(Of T As Structure)(ByVal columna As String, ByVal predeterminado As T) As T
            Dim v As T
            ' Parses the column's text as an enum name, case-sensitively. Null or unknown text
            ' falls back to the default.
            Return If(Not PanelRow.IsNull(columna) AndAlso [Enum].TryParse(CStr(PanelRow(columna)), v), v, predeterminado)
        End Function

        Public Property Autonombre As Boolean
            Get
                ' Autonombre and PermitirOrdenacion read as True when unset; the other flags here
                ' read as False.
                Return Valor("AUTONOMBRE", True)
            End Get
            Set(value As Boolean)
                PanelRow.AUTONOMBRE = value
            End Set
        End Property

        Public Property Autoactualizar As Boolean
            Get
                Return Valor("AUTOACTUALIZAR", False)
            End Get
            Set(value As Boolean)
                PanelRow.AUTOACTUALIZAR = value
            End Set
        End Property

        Public Property MinSeleccion As Integer
            Get
                Return Valor("MIN_SELECCION", 0)
            End Get
            Set(value As Integer)
                PanelRow.MIN_SELECCION = value
            End Set
        End Property

        Public Property MaxSeleccion As Integer
            Get
                Return Valor("MAX_SELECCION", 0)
            End Get
            Set(value As Integer)
                PanelRow.MAX_SELECCION = value
            End Set
        End Property

        Public Property HabilitarAcciones As Boolean
            Get
                Return Valor("HABILITAR_ACCIONES", False)
            End Get
            Set(value As Boolean)
                PanelRow.HABILITAR_ACCIONES = value
            End Set
        End Property

        Public Property PermitirInsert As Boolean
            Get
                Return Valor("PERMITIR_INSERT", False)
            End Get
            Set(value As Boolean)
                PanelRow.PERMITIR_INSERT = value
            End Set
        End Property

        Public Property PermitirDelete As Boolean
            Get
                Return Valor("PERMITIR_DELETE", False)
            End Get
            Set(value As Boolean)
                PanelRow.PERMITIR_DELETE = value
            End Set
        End Property

        Public Property PermitirOrdenacion As Boolean
            Get
                Return Valor("PERMITIR_ORDENACION", True)
            End Get
            Set(value As Boolean)
                PanelRow.PERMITIR_ORDENACION = value
            End Set
        End Property

        Public Property PanelBloqueado As Boolean
            Get
                Return Valor("PANEL_BLOQUEADO", False)
            End Get
            Set(value As Boolean)
                PanelRow.PANEL_BLOQUEADO = value
            End Set
        End Property

        Public Property OcultarIconoFiltros As Boolean
            Get
                Return Valor("OCULTAR_ICONO_FILTROS", False)
            End Get
            Set(value As Boolean)
                PanelRow.OCULTAR_ICONO_FILTROS = value
            End Set
        End Property

        Public Property TextoAccion As String
            Get
                Return Valor("TEXTO_ACCION", "")
            End Get
            Set(value As String)
                PanelRow.TEXTO_ACCION = value
            End Set
        End Property

        Public Property MostrarMensajeAccion As Boolean
            Get
                Return Valor("MOSTRAR_MENSAJE_ACCION", False)
            End Get
            Set(value As Boolean)
                PanelRow.MOSTRAR_MENSAJE_ACCION = value
            End Set
        End Property

        Public Property MensajeAccion As String
            Get
                Return Valor("MENSAJE_ACCION", "")
            End Get
            Set(value As String)
                PanelRow.MENSAJE_ACCION = value
            End Set
        End Property

        ''' <summary>After an action, refresh this panel.</summary>
        Public Property ActualizarPanel As Boolean
            Get
                Return Valor("ACTUALIZAR_PANEL", False)
            End Get
            Set(value As Boolean)
                PanelRow.ACTUALIZAR_PANEL = value
            End Set
        End Property

        ''' <summary>After an action, refresh the whole informe.</summary>
        Public Property ActualizarInforme As Boolean
            Get
                Return Valor("ACTUALIZAR_INFORME", False)
            End Get
            Set(value As Boolean)
                PanelRow.ACTUALIZAR_INFORME = value
            End Set
        End Property

        ''' <summary>After an action, refresh this other panel of the informe.</summary>
        Public Property ActualizarOtroPanel As Panel
            Get
                ' Only the other panel's ID is stored. Each read searches every panel of the
                ' informe, so an ID whose panel no longer exists reads as Nothing.
                If PanelRow.IsNull("ID_PANEL_ACTUALIZAR") Then Return Nothing
                Dim id = PanelRow.ID_PANEL_ACTUALIZAR
                Return Informe.Paneles.TodosLosPaneles.FirstOrDefault(Function(p) p.Id = id)
            End Get
            Set(value As Panel)
                ' Nothing writes DBNull through the column name; any other value stores the
                ' panel's Id.
                If value Is Nothing Then PanelRow("ID_PANEL_ACTUALIZAR") = DBNull.Value Else PanelRow.ID_PANEL_ACTUALIZAR = value.Id
            End Set
        End Property

        Public Property TipoTamanyoColumna As TipoTamanyoColumna
            Get
                ' An unset or unparseable size type reads as Automatico, and an unset change
                ' handling reads as Preguntar. Both are saved by enum name.
                Return ValorEnum("TIPO_TAMANYO_COLUMNA", TipoTamanyoColumna.Automatico)
            End Get
            Set(value As TipoTamanyoColumna)
                PanelRow.TIPO_TAMANYO_COLUMNA = value.ToString
            End Set
        End Property

        Public Property TipoTratamientoCambios As TiposTratamientoCambios
            Get
                Return ValorEnum("TIPO_TRATAMIENTO_CAMBIOS", TiposTratamientoCambios.Preguntar)
            End Get
            Set(value As TiposTratamientoCambios)
                PanelRow.TIPO_TRATAMIENTO_CAMBIOS = value.ToString
            End Set
        End Property

        ''' <summary>Whether the panel's data can be edited: some column of its main query takes input.</summary>
        Public Function PermitirDataInput() As Boolean
            ' Goes through ConsultaPrincipal, so on a panel with no query this call first makes
            ' one.
            Return ConsultaPrincipal.ObjetosConsulta.Any(Function(o) o.EsDataInput)
        End Function

        ''' <summary>Set when the panel has just become a chart, until the chart has laid itself out.</summary>
        Public Property RecienTrasformadoGrafico As Boolean

        Public Property EstaMaximizado As Boolean
            Get
                Return _EstaMaximizado
            End Get
            Set(value As Boolean)
                ' The event fires only when the value actually changes, so setting True twice
                ' raises it once. Like RecienTrasformadoGrafico, it is not saved in the row.
                If _EstaMaximizado <> value Then
                    _EstaMaximizado = value
                    RaiseEvent MaximizadoCambiado(Me, EventArgs.Empty)
                End If
            End Set
        End Property
        Private _EstaMaximizado As Boolean

        Public Sub RaisePlantillaCambiada()
            ' A Visual Basic event can only be raised inside its class, so other code asks for
            ' PlantillaCambiada through this method.
            RaiseEvent PlantillaCambiada(Me, EventArgs.Empty)
        End Sub

        Public Function AplicacionEfectiva() As Aplicacion
            Return Informe.AplicacionEfectiva
        End Function

        ''' <summary>The ad-hoc informes made from this panel.</summary>
        Public Function InformesAdHoc() As IEnumerable(Of Informe)
            ' Matches by reference to this object and returns a list snapshot of the informe's
            ' ad-hoc informes.
            Return Informe.InformesAdHoc.Where(Function(i) i.PanelAdHoc Is Me).ToList
        End Function

        Public Function PrimerIndicador() As ObjetoConsulta
            ' Like DimensionGeografica below, this goes through ConsultaPrincipal and so can make
            ' a query on a panel that has none.
            Return ConsultaPrincipal.ObjetosConsulta.PrimerIndicador
        End Function

        Public Function DimensionGeografica() As ObjetoConsulta
            Return ConsultaPrincipal.DimensionGeografica
        End Function

#End Region


        ''' <summary>The panel's first query, made when it has none.</summary>
        Public Function ConsultaPrincipal() As Consulta
            ' The two-argument If evaluates NuevaConsulta only when Consultas has no first item.
            Return If(Consultas.FirstOrDefault(), Consultas.NuevaConsulta())
        End Function

        Public Sub RaiseConsultaCambiada()
            RaiseEvent ConsultaCambiada(Me, EventArgs.Empty)
        End Sub

        ''' <summary>A new base panel inside this group panel, placed last.</summary>
        Public Function NuevoPanelBase() As Panel
            ' The Paneles ancestor makes the new child under this panel. It is then marked as a
            ' base panel showing a table, with both values written straight to its row.
            Dim p = CType(Ascendiente(TiposBase.Paneles), Paneles).NuevoPanelGrupoEn(Me)
            p.PanelRow.ES_BASE = True
            p.PanelRow.TIPO_PRESENTACION = TiposPresentacion.Tabla.ToString
            Return p
        End Function

        ''' <summary>The base panels that this panel's dependencies lead to, directly or through others.</summary>
        Public Function PanelesBaseDependientes() As IEnumerable(Of Panel)
            ' A breadth-first walk over the informe's dependencies. The list serves both as the
            ' result and as the visited set, so cycles end. For example, with A to B and B to A,
            ' starting at A adds B, then adds A itself, and then stops.
            Dim lista As New List(Of Panel)
            Dim pendientes As New Queue(Of Panel)({Me})
            Do While pendientes.Count <> 0
                Dim p = pendientes.Dequeue
                ' A missing dependency list ends the walk with what has been found so far, which
                ' is empty on the first pass.
                If Informe.Dependencias Is Nothing Then Exit Do
                ' Dependencies with no destination are skipped. Every panel reached is collected
                ' without checking EsBase.
                For Each d In Informe.Dependencias.Where(Function(x) x.Origen Is p AndAlso x.Destino IsNot Nothing)
                    If Not lista.Contains(d.Destino) Then
                        lista.Add(d.Destino)
                        pendientes.Enqueue(d.Destino)
                    End If
                Next
            Loop
            Return lista
        End Function
    End Class
End Namespace
