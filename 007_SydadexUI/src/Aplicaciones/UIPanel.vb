Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Consultas

Namespace Aplicaciones
''' <summary>
''' UI actions for a dashboard panel or panel group.
''' </summary>
<AttMetaClase(TiposBase.Panel)>
Friend Class UIPanel
   Inherits UIBase
   Private Accion As Func(Of Accion) = Function() CType(Base, Accion)

   Public Function Panel() As Panel
      Return Base
   End Function
   Public Sub New(ByVal miBase As Panel)
      MyBase.New(miBase)
   End Sub

   Public Overrides Sub PostConstructor()
      AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, Repo.IcoPropiedades16)
   End Sub

   Public Overrides Function FormPropiedades() As UserControl
      If Panel.EsCarpeta Then
         Return New FrmPanelGrupo(Panel)
      Else
         Return New FrmPanelBase(Panel)
      End If
   End Function

   <Accion("Propiedades", 1)> Public Sub AbrirPropiedades()
      AbrePropiedades()
   End Sub

   ''' <summary>
   ''' Copies template properties and the presentation type. For a chart template, the series format
   ''' goes to the first series, and one is created if the panel has none. The change event is
   ''' raised only after everything is copied.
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

   Public Sub VerSqlTareaQuery(ByVal q As TareaQuery, ByVal AccionesEjecutadas As IEnumerable(Of TareaAccion))
      ' The form is disposed once FrmBasico.Abrir returns.
      Using f As New Sydadex.UI.Consultas.FrmVerSql(q, AccionesEjecutadas)
         FrmBasico.Abrir(f, Panel)
      End Using
   End Sub
End Class
End Namespace
