' Handles one report panel. Panels form a tree: base panels sit inside group panels, and each
' group's TIPO_DIVISION column records its split direction. The insert actions add a base panel
' next to this one, wrapping the panel in a new group when the direction differs. EliminarPanel
' removes an emptied group. The template actions copy format and presentation between panels and
' templates. Every structural change ends with RaisePanelesCambiados on the report's UIInforme.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Consultas

Namespace Aplicaciones
<AttMetaClase(TiposBase.Panel)>
Friend Class UIPanel
   Inherits UIBase
   ''' <summary>
   ''' The lambda reads Base when it is invoked, not when the field is initialised.
   ''' </summary>
   Private Accion As Func(Of Accion) = Function() CType(Base, Accion)

   Public Function Panel() As Panel
      Return Base
   End Function
   Public Sub New(ByVal miBase As Panel)
      MyBase.New(miBase)
   End Sub

   Public Overrides Sub PostConstructor()
      AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, Repo.IcoPropiedades16)
      AutoAcciones.EstablecerIcono(AddressOf InsertarPanelArriba, Analysis.recAplicacion.InsertarPanelArriba16)
      AutoAcciones.EstablecerIcono(AddressOf InsertarPanelAbajo, Analysis.recAplicacion.InsertarPanelAbajo16)
      AutoAcciones.EstablecerIcono(AddressOf InsertarPanelIzq, Analysis.recAplicacion.InsertarPanelIzq16)
      AutoAcciones.EstablecerIcono(AddressOf InsertarPanelDch, Analysis.recAplicacion.InsertarPanelDch16)
      AutoAcciones.EstablecerIcono(AddressOf AplicarPlantilla, Analysis.recAplicacion.TransformarTabla16)
      AutoAcciones.EstablecerIcono(AddressOf EliminarPanel, Analysis.recAplicacion.EliminarPanel16)
   End Sub

   ''' <summary>
   ''' Base panels get FrmPanelBase; group panels get FrmPanelGrupo.
   ''' </summary>
   Public Overrides Function FormPropiedades() As UserControl
      If Not Panel.EsBase() Then
         Return New FrmPanelGrupo(Panel)
      Else
         Return New FrmPanelBase(Panel)
      End If
   End Function

   <Accion("Propiedades", 1)> Public Sub AbrirPropiedades()
      AbrePropiedades()
   End Sub

   ''' <summary>
   ''' Above and below use DivisionHorizontal, left and right use DivisionVertical. Passing True
   ''' places the new panel before this one.
   ''' </summary>
   <Accion("Insertar panel arriba", 2)> Public Sub InsertarPanelArriba()
      InsertarPanel(TiposDivisionPanel.DivisionHorizontal, True)
   End Sub
   <Accion("Insertar panel abajo", 3)> Public Sub InsertarPanelAbajo()
      InsertarPanel(TiposDivisionPanel.DivisionHorizontal, False)
   End Sub
   <Accion("Insertar panel a la izquierda", 4)> Public Sub InsertarPanelIzq()
      InsertarPanel(TiposDivisionPanel.DivisionVertical, True)
   End Sub
   <Accion("Insertar panel a la derecha", 5)> Public Sub InsertarPanelDch()
      InsertarPanel(TiposDivisionPanel.DivisionVertical, False)
   End Sub

   ''' <summary>
   ''' A new base panel beside this one. When this panel's group does not split in that direction, a
   ''' new group with that division takes the panel's place and holds both.
   ''' </summary>
   Private Sub InsertarPanel(ByVal division As TiposDivisionPanel, ByVal antes As Boolean)
      ' Only a parent that is a Panel counts as a group. Its division is compared through the
      ' enum's name stored as a string.
      Dim grupo = TryCast(Panel.Padre, Panel)
      If grupo Is Nothing OrElse Convert.ToString(grupo.DataRow()("TIPO_DIVISION")) <> division.ToString Then
         ' The new group is created under the old parent and moved after the panel to take its
         ' slot, and then the panel moves into it. Example: B in vertical group [A,B,C], insert
         ' above: [A,G(B),C], then the new panel goes before B, giving G(N,B).
         grupo = Panel.Informe.Paneles.NuevoPanelGrupoEn(Panel.Padre)
         grupo.DataRow()("TIPO_DIVISION") = division.ToString
         grupo.MoverDespuesDe(Panel)
         Panel.MoverComoHijoDe(grupo)
      End If
      Dim nuevo = grupo.NuevoPanelBase()
      If antes Then nuevo.MoverAntesDe(Panel) Else nuevo.MoverDespuesDe(Panel)
      CType(Panel.Informe.UI, UIInforme).RaisePanelesCambiados()
   End Sub

   ''' <summary>The panel takes the format and presentation of a template of the solution or of its application.</summary>
   <Accion("Aplicar plantilla", 6)> Public Sub AplicarPlantilla()
      ' The selector lists templates from both the repository and the effective application. Only
      ' a non-folder Plantilla is applied.
      Using sel As New FrmSeleccionar(TiposBase.Plantyilla)
         sel.tv.NuevoHijo(Panel.Repo.Plantillas())
         sel.tv.NuevoHijo(Panel.AplicacionEfectiva.Plantillas)
         If sel.Abrir("Plantilla", "Seleccione una plantilla de la lista") AndAlso TypeOf sel.ElementoSeleccionado Is BI.Recursos.Plantilla AndAlso Not sel.ElementoSeleccionado.EsCarpeta Then
            CopiarFormatoPlantilla(CType(sel.ElementoSeleccionado, BI.Recursos.Plantilla))
         End If
      End Using
   End Sub

   ''' <summary>A new template of the panel's application with the panel's presentation and format, kept if its properties are accepted.</summary>
   <Accion("Guardar como plantilla", 6)> Public Sub GuardarComoPlantilla()
      Recursos.UIContenedorPlantillas.AbrirNuevaPlantilla(Panel.AplicacionEfectiva.Plantillas.NuevaPlantillaDe(Panel))
   End Sub

   ''' <summary>Deletes the panel, and its group when no panel is left in it.</summary>
   <Accion("Eliminar", 7)> Public Sub EliminarPanel()
      If Not Box.Question(String.Format("¿Desea eliminar el panel '{0}'?", Panel.Nombre)) Then Return
      ' The report and group are read before the deletion because both are used after it. The
      ' group is removed only when no child of type Panel is left in it.
      Dim informe = Panel.Informe
      Dim grupo = TryCast(Panel.Padre, Panel)
      Panel.EliminaElemento()
      If grupo IsNot Nothing AndAlso Not grupo.Hijos.Any(Function(h) h.Tipo = TiposBase.Panel) Then grupo.EliminaElemento()
      CType(informe.UI, UIInforme).RaisePanelesCambiados()
   End Sub

   ''' <summary>
   ''' The template's properties and presentation type are copied. For a chart, the first series, or
   ''' a new one if there is none, takes the template's series format. RaisePlantillaCambiada is
   ''' raised last.
   ''' </summary>
   Public Sub CopiarFormatoPlantilla(ByVal p As BI.Recursos.Plantilla)
      If p Is Nothing Then Throw New ArgumentNullException(NameOf(p))
      Panel.Propiedades.CopiarDe(p.Propiedades)
      Panel.TipoPresentacion = p.TipoPresentacion
      If p.TipoPresentacion = TiposPresentacion.Grafico Then
         Dim s As Serie = Panel.Series.FirstOrDefault
         If s Is Nothing Then
            s = Panel.Series.NuevaSerie
         End If
         Dim pg As New PropiedadesGraficos.PropiedadesGrafico(p.Propiedades)
         pg.PegarFormatoSerie(s)
      End If
      Panel.RaisePlantillaCambiada()
   End Sub

   ''' <summary>
   ''' Shows the SQL of a query task together with the actions already run, opened with the panel as
   ''' context. The form is disposed when it closes.
   ''' </summary>
   Public Sub VerSqlTareaQuery(ByVal q As TareaQuery, ByVal AccionesEjecutadas As IEnumerable(Of TareaAccion))
      Using f As New Sydadex.UI.Consultas.FrmVerSql(q, AccionesEjecutadas)
         FrmBasico.Abrir(f, Panel)
      End Using
   End Sub
End Class
End Namespace
