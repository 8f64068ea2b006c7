' Shows the first indicator of a panel's query result on a gauge, one row at a time. Actualizar
' takes a query, rejects pivot queries, and docks the gauge on its first run. It then binds the
' result's default view to a binding source, whose navigator pages through the rows. Each change
' of current row loads the indicator value into the gauge and makes that row the query's only
' selection. It then raises SeleccionCambiada so listeners can read the matching filter through
' ClausulaWhere. Drag events on the gauge container are passed on only when they carry a
' Dependencia.
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing
Imports System.Collections
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports Sydadex.Framework
Imports Sydadex.Framework.IOC
Imports Sydadex.Framework.BusinessObjects
Imports Sydadex.BI
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Aplicaciones
Imports CS = SydadexSql
Imports CSC = SydadexSqlClassic

Namespace EditorAplicaciones
Friend Class ucMedidor
  Inherits System.Windows.Forms.UserControl
  Implements IControlPanelBase


  Public WithEvents PanelBase As Sydadex.BI.Aplicaciones.Panel

  Private Query As TareaQuery

  Public Event SeleccionCambiada(ByVal sender As Object) Implements IControlPanelBase.SeleccionCambiada

  Public FilasSeleccionadas As New ArrayList

  Private PrimerIndicador As ObjetoConsulta

  Private WithEvents ControlInforme As ucInforme
  ''' <summary>
  ''' gc is taken from the gauge here so that its DragOver and DragDrop handlers attach. The
  ''' renderer is copied only when a report control is given.
  ''' </summary>
  Public Sub New(ByVal miControlInforme As ucInforme, ByVal pb As BI.Aplicaciones.Panel)

    InitializeComponent()

    ControlInforme = miControlInforme
    PanelBase = pb
    gc = Medidor1.GC


    If ControlInforme IsNot Nothing Then
      BindingNavigator1.Renderer = ControlInforme.Renderer
    End If

  End Sub

  ''' <summary>
  ''' Keeps the navigator's look in step whenever the report control changes its renderer.
  ''' </summary>
  Private Sub ControlInforme_RendererChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ControlInforme.RendererChanged
    If BindingNavigator1 IsNot Nothing Then
      BindingNavigator1.Renderer = ControlInforme.Renderer
    End If
  End Sub

  Public Sub Actualizar(ByVal q As TareaQuery) Implements IControlPanelBase.Actualizar
    ' A pivot main query throws before any state is touched, so the previous query and binding
    ' stay in place.
    If PanelBase.ConsultaPrincipal.EsPivot Then
      Throw New Sydadex.Framework.General.SydadexException("No se puede transformar una tabla cruzada en un velocímetro!")
    Else

      ' Checking Parent means repeated refreshes add and dock the gauge only once.
      If Medidor1.Parent Is Nothing Then
        Controls.Add(Medidor1)
        Medidor1.Enabled = True
        Medidor1.Dock = DockStyle.Fill
        Medidor1.BringToFront()
      End If

      BindingNavigatorDeleteItem.Visible = False
      BindingNavigatorAddNewItem.Visible = False

      Me.Query = q
      Me.BackColor = Color.White

      PrimerIndicador = PanelBase.ConsultaPrincipal.ObjetosConsulta.PrimerIndicador

      BindingSource1.DataSource = q.DataTable.DefaultView

      ' The navigator shows only with two or more rows. With zero rows or one row there is nothing
      ' to page through, so it is hidden.
      BindingNavigator1.Visible = q.DataTable.Rows.Count > 1
      BindingNavigator1.BindingSource = BindingSource1
    End If
  End Sub

  Private WithEvents Medidor1 As New Sydadex.UI.Controles.BingoGauge
  Private WithEvents gc As Dundas.Gauges.WinControl.GaugeContainer

  Private Sub BindingSource1_CurrentItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingSource1.CurrentItemChanged

    ' With an empty view or no indicator the gauge is hidden and the selection is left unchanged.
    If Query.DataTable.DefaultView.Count <> 0 And PrimerIndicador IsNot Nothing Then
      Medidor1.Visible = True
      Dim drv As DataRowView = BindingSource1.Current
      Dim valor As Double = 0

      ' A missing column or a DBNull value leaves valor at 0. For example, a row with a null
      ' indicator shows the gauge at zero rather than failing in CDbl.
      If drv.DataView.Table.Columns.Contains(PrimerIndicador.CampoAlias) AndAlso Not drv.Row.IsNull(PrimerIndicador.CampoAlias) Then
        valor = CDbl(drv(PrimerIndicador.CampoAlias))
      End If
      Medidor1.Valor = valor
      ' Clearing the selection before adding the row leaves exactly one selected row, the current
      ' one.
      Query.BorrarSeleccion()
      Query.AgregarSeleccion(drv.Row)

      RaiseEvent SeleccionCambiada(Me)

    Else
      Medidor1.Visible = False
    End If
  End Sub

  Public Event Pintando(ByVal sender As Object) Implements IControlPanelBase.Pintando
  Public Event DragOverDependencia(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Implements IControlPanelBase.DragOverDependencia

  Private Sub App_DragOver(ByVal sender As Object, ByVal e As DragEventArgs) Handles gc.DragOver
    ' Only Dependencia payloads are forwarded, and they are forwarded with this control as sender.
    If e.Data.GetDataPresent(GetType(BI.Aplicaciones.Dependencia)) Then
      RaiseEvent DragOverDependencia(Me, e)
    End If
  End Sub

  Public Event BeginDragDependencia(ByVal sender As Object, ByVal e As MouseEventArgs) Implements IControlPanelBase.BeginDragDependencia


  Private Sub GaugeContainer1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Medidor1.GCMouseDown
    ' A right-button press starts a dependency drag. Unlike the drop events, it passes on the
    ' gauge's own sender.
    If e.Button = MouseButtons.Right Then
      RaiseEvent BeginDragDependencia(sender, e)
    End If
  End Sub

  Public Event DropDependencia(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Implements IControlPanelBase.DropDependencia

  Private Sub App_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles gc.DragDrop
    If e.Data.GetDataPresent(GetType(BI.Aplicaciones.Dependencia)) Then
      RaiseEvent DropDependencia(Me, e)
    End If
  End Sub

  Public Event EstructuraCambiada(ByVal sender As Object) Implements IControlPanelBase.EstructuraCambiada

  Public Sub Copiar() Implements IControlPanelBase.Copiar
    Dim ms As New IO.MemoryStream
    Medidor1.GC.SaveAsImage(ms, Dundas.Gauges.WinControl.GaugeImageFormat.Bmp)
    ' The stream is rewound because the Bitmap must read the saved image from its start.
    ms.Position = 0

    Clipboard.SetDataObject(New Bitmap(ms))
  End Sub


  Public ReadOnly Property ClausulaWhere(ByVal deps As System.Collections.Generic.IEnumerable(Of Dependencia)) As System.Collections.Generic.IEnumerable(Of FiltroEntrada)
    Get
      ' Before the first Actualizar there is no query, so callers get Nothing instead of a filter
      ' list.
      If Query IsNot Nothing Then
        Return Query.ClausulaWhereSeleccion(deps)
      End If
      Return Nothing


    End Get

  End Property

  Public ReadOnly Property ControlVinculable() As System.Windows.Forms.Control Implements IControlPanelBase.ControlVinculable
    Get
      Return Medidor1
    End Get
  End Property


  Public Event ErrorInesperado(ByVal sender As Object, ByVal e As Exception) Implements IControlPanelBase.ErrorInesperado


End Class
End Namespace
