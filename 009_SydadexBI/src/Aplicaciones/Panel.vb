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

        Public Event ConsultaCambiada As EventHandler

        Public ReadOnly Property Consultas As Global.Sydadex.BI.Consultas.Consultas
        Public ReadOnly Property Series As Series
        Public ReadOnly Property AccionesPanel As AccionesPanel
        Public ReadOnly Property Propiedades As Global.Sydadex.BI.Recursos.Propiedades

        Public Sub New(ByVal padre As ClaseBase, ByVal dr As DataRow)
            MyBase.New(padre, dr)
            _Consultas = New Global.Sydadex.BI.Consultas.Consultas(Me)
            _Series = New Series(Me)
            _AccionesPanel = New AccionesPanel(Me)
            _Propiedades = New Global.Sydadex.BI.Recursos.Propiedades(Me)
            DefineHijos(Repo.Ds.BI_PANELES)
        End Sub

        Protected Overrides Function NewClaseHija(ByVal dr As DataRow) As ClaseBase
            Return New Panel(Me, dr)
        End Function

        Friend Function PanelRow() As dsBingo.BI_PANELESRow
            Return CType(DataRow(), dsBingo.BI_PANELESRow)
        End Function

        Public Function Informe() As Informe
            Return CType(Ascendiente(TiposBase.Paneles), Paneles).Informe
        End Function

        Public Function Catalogo() As Catalogos.Catalogo
            If PanelRow.IsID_CATALOGONull Then Return Informe.CatalogoEfectivo
            Dim id = PanelRow.ID_CATALOGO
            Return If(Informe.AplicacionEfectiva?.BuscarCatalogo(id), Repo.Catalogos.BuscaCatalogo(id))
        End Function

        Public Function EsBase() As Boolean
            Return Not PanelRow.IsNull("ES_BASE") AndAlso PanelRow.ES_BASE
        End Function

        Public Function EsPanelAdHocPrinicpal() As Boolean
            Return Not PanelRow.IsNull("ES_PANEL_AD_HOC_PRINICPAL") AndAlso PanelRow.ES_PANEL_AD_HOC_PRINICPAL
        End Function

        Public Property TipoPresentacion As TiposPresentacion
            Get
                Dim t As TiposPresentacion
                Return If(Not PanelRow.IsNull("TIPO_PRESENTACION") AndAlso [Enum].TryParse(PanelRow.TIPO_PRESENTACION, t), t, TiposPresentacion.Tabla)
            End Get
            Set(value As TiposPresentacion)
                PanelRow.TIPO_PRESENTACION = value.ToString
            End Set
        End Property

        ''' <summary>The panel's first query, made when it has none.</summary>
        Public Function ConsultaPrincipal() As Consulta
            Return If(Consultas.FirstOrDefault(), Consultas.NuevaConsulta())
        End Function

        Public Sub RaiseConsultaCambiada()
            RaiseEvent ConsultaCambiada(Me, EventArgs.Empty)
        End Sub

        ''' <summary>A new base panel inside this group panel, placed last.</summary>
        Public Function NuevoPanelBase() As Panel
            Dim p = CType(Ascendiente(TiposBase.Paneles), Paneles).NuevoPanelGrupoEn(Me)
            p.PanelRow.ES_BASE = True
            p.PanelRow.TIPO_PRESENTACION = TiposPresentacion.Tabla.ToString
            Return p
        End Function

        ''' <summary>The base panels that this panel's dependencies lead to, directly or through others.</summary>
        Public Function PanelesBaseDependientes() As IEnumerable(Of Panel)
            Dim lista As New List(Of Panel)
            Dim pendientes As New Queue(Of Panel)({Me})
            Do While pendientes.Count <> 0
                Dim p = pendientes.Dequeue
                If Informe.Dependencias Is Nothing Then Exit Do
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
