' Base node for report tree items that holds the dashboard, the window content and the selection
' flag passed in by subclasses, and supplies deletion and drag-drop behaviour. DeleteCommand goes
' through the shared Delete, which asks for confirmation with the subclass's DeletePrompt.
Imports DorsaVel
Imports System.Windows
Imports ValmeZo
Imports ValmeZo.Language
Imports ObviDex
''' <summary>
''' Ancestro abstracto definido para forzar la definición de datos que luego use la clase NodeReport, y poder
''' esconder su DatosTabular, Funciones sin definir y poder salvar heredando de ClassItem del que se salva tabularmente
''' </summary>
Public MustInherit Class NodeBaseForReports
  Inherits Nodo
  Protected WindowContent As WindowContent
  Protected Dashboard As Dashboard
  Protected ChangeSelected As Boolean
  Public Sub New(reportDashboard As Dashboard, wc As WindowContent, shouldChangeSelected As Boolean)
    Me.WindowContent = wc
    Me.Dashboard = reportDashboard
    Me.ChangeSelected = shouldChangeSelected
  End Sub

  Public MustOverride Function DeletePrompt() As String

  Public ReadOnly Property DeleteCommand As Comando = New Comando(Literals.Delete, Sub() Delete(DirectCast(Me, INodeReorganizable(Of IReportBase))), Function() Not Me.Dashboard?.IsReadOnly) With {.Icono = Recursos.BitmapImage("/Resources/img/16x16/delete2.png")}

  Public Shared Sub Delete(nodeReport As INodeReorganizable(Of IReportBase))
    Dim node = DirectCast(nodeReport, NodeBaseForReports)
    If Not UserInteraction.Question(node.DeletePrompt) Then Return
    ' A report must be reopened when the node itself, or any NodeReport below it, was selected,
    ' and only if there is window content to show it in.
    Dim hayQueMostrar = False
    If Not node.IsSelected Then
      hayQueMostrar = node.SubNodos(Of NodeReport).Any(Function(n) n.IsSelected) AndAlso node.WindowContent IsNot Nothing
    Else
      hayQueMostrar = node.WindowContent IsNot Nothing
    End If
    nodeReport.RemoveFromParent()
    ' Removal happens first, then the window opens the first report in the dashboard's
    ' ActualReports, or Nothing when there is none.
    If hayQueMostrar Then node.WindowContent.OpenReport(node.Dashboard?.ActualReports.FirstOrDefault)
  End Sub

  Protected Overrides Sub NodoPreviewMouseMove(sender As Object, e As System.Windows.Input.MouseEventArgs)
    ' Only moves raised on this node itself start a drag, not those bubbled up from child
    ' elements.
    If Not e.Source Is Me Then Return
    MyBase.PerformNodeDragDrop(e)
  End Sub

  Protected Overrides Function CanDoDragDrop() As Boolean
    ' Dragging needs the node to be droppable and the dashboard to be editable.
    Return MyBase.Dropable AndAlso Not Dashboard.IsReadOnly
  End Function
End Class
