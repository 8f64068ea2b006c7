Imports ObviDex

''' <summary>
''' Ancestro abstracto definido para forzar la definición de datos que luego use la clase NodeReport, y poder
''' esconder su DatosTabular, Funciones sin definir y poder salvar heredando de ClassItem del que se salva tabularmente
''' </summary>
Public MustInherit Class NodeReportBase
  Inherits NodeBaseForReports
  Implements Wpf.INodeReorganizable(Of IReportBase)

  Public ReadOnly Property Item As IReportBase Implements Wpf.INodeReorganizable(Of IReportBase).Item
    Get
      Return _ReportBase
    End Get
  End Property
  Private _ReportBase As IReportBase

  Public Sub New(base As IReportBase, reportDashboard As Dashboard, wc As WindowContent, shouldChangeSelected As Boolean)
    MyBase.New(reportDashboard, wc, shouldChangeSelected)
    Me.Dashboard = reportDashboard
    Me.WindowContent = wc
    Me._ReportBase = base
    ' Report nodes are always marked droppable. CanDoDragDrop still blocks dragging on read-only
    ' dashboards.
    MyBase.Dropable = True
    ' The text is taken from the report's name once, at construction.
    MyBase.Texto = base.Name
  End Sub
End Class
