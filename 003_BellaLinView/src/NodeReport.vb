' Builds the tree node for a report, whose child nodes are the report's sheets, and keeps it in
' step with the report's view model. The constructor looks up that view model in the window
' content and hands it to every child NodeSheet. Name and visibility changes on the view model
' update the label and selection. Selecting the node opens the report, and the INodeContainer
' members send sheet adds, inserts and removals on to the view model. With Option Compare Text,
' string "=" comparisons such as PropertyName checks ignore case.
Option Compare Text
Imports System.ComponentModel
Imports System.Windows
Imports BellaLin.Models
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Reports

Partial Public Class NodeReport
  Inherits NodeReportBase
  Implements INodeContainer(Of Sheet)
  Implements INodeContainerChooseItemValidator(Of Sheet)
  Private WithEvents ReportViewModel As ReportViewModel
  Private ReadOnly DuplicateCommand As Comando

  ''' <summary>
  ''' A report's node: its sheets are its children, and it opens the report when selected (if
  ''' changeSelected).
  ''' </summary>
  Public Sub New(report As Report, wc As WindowContent, changeSelected As Boolean)
    MyBase.New(report, report.Dashboard, wc, changeSelected)
    ' Nothing when wc is Nothing or no view model holds this exact report instance; Commands then
    ' yields nothing.
    ReportViewModel = wc?.ReportsViewModels?.FirstOrDefault(Function(rvm) rvm.Report Is report)
    DuplicateCommand = New Comando(Literals.DuplicateReport, AddressOf Duplicate)
    Texto = report.Name
    ObtenedorHijos = Function() report.Sheets
    ' Every child sheet node shares this node's view model, window content and changeSelected
    ' flag.
    ConstructorNodos = Function(sheet) New NodeSheet(CType(sheet, Sheet), ReportViewModel, wc, changeSelected)
    ' Commands is an iterator, so its body runs each time Comandos is enumerated: the read-only
    ' check is repeated and new documentation commands are created each time.
    Comandos = Commands()
  End Sub


  Private Sub OnReportViewModelPropertyChanged(sender As Object, e As PropertyChangedEventArgs) Handles ReportViewModel.PropertyChanged
    If e.PropertyName Is Nothing OrElse e.PropertyName = NameOf(ReportViewModel.Name) Then
      ' A Nothing PropertyName means all properties changed, so the label is refreshed.
      Texto = ReportViewModel.Name
    ElseIf e.PropertyName Is Nothing OrElse e.PropertyName = NameOf(ReportViewModel.IsVisible) Then
      IsSelected = ReportViewModel.IsVisible
      ' Focus is deferred to Render priority so it runs after the selection change has been laid
      ' out.
      If IsSelected Then Dispatcher.BeginInvoke(Sub()
                                                  Focus()
                                                End Sub, System.Windows.Threading.DispatcherPriority.Render)
    End If
  End Sub

  Public Overrides Function DeletePrompt() As String
    Return String.Format(Literals.AskWantDeleteTheReportParameterBetweenQuotes, Item.Name)
  End Function

  Protected Overrides Sub OnSelected(e As RoutedEventArgs)
    MyBase.OnSelected(e)
    ' Skipped while dragging, so moving nodes around does not open the report.
    If Not DragDropHelper.IsPerformingDragOperation AndAlso IsSelected AndAlso WindowContent IsNot Nothing AndAlso ChangeSelected Then
      WindowContent.OpenReport(ReportViewModel.Report)
    End If
  End Sub

  Private Sub Duplicate()
    ' Saving the layout first lets the duplicate include the current on-screen layout; the parent
    ' is refreshed afterwards so the new report's node appears.
    ReportViewModel?.SaveLayout()
    Item.Cast(Of Report)().Duplicate()
    NodoPadre.Actualizar()
  End Sub

  ''' <summary>
  ''' Yields nothing without a view model or when the dashboard is read-only, so the node then has
  ''' no context commands.
  ''' </summary>
  Public Shadows Iterator Function Commands() As IEnumerable(Of Comando)
    If ReportViewModel IsNot Nothing AndAlso Not Dashboard.IsReadOnly Then
      Yield ReportViewModel.PropertiesCommand
      Yield DuplicateCommand
      Dim openDocumentationCommand As Comando = Item.CreateOpenDocumentationCommand()
      Yield openDocumentationCommand
      Yield Item.CreateEditDocumentationCommand(openDocumentationCommand)
      Yield DeleteCommand
    End If
  End Function

  Public Sub AddItemInModel(item As Sheet) Implements INodeContainer(Of Sheet).AddItemInModel
    ReportViewModel.AddSheet(item)
  End Sub
  Public Sub InsertItemInModel(item As Sheet, indexItem As Sheet) Implements INodeContainer(Of Sheet).InsertItemInModel
    ReportViewModel.InsertSheet(item, indexItem)
  End Sub
  Public Sub RemoveItemFromModel(item As Sheet) Implements INodeContainer(Of Sheet).RemoveItemFromModel
    ReportViewModel.RemoveSheetWithoutConfirmation(item)
  End Sub

  ''' <summary>
  ''' A move is accepted only if the user answers yes to the confirmation question.
  ''' </summary>
  Public Function IsValidItem(initialObject As Object, item As Sheet) As Boolean Implements INodeContainerChooseItemValidator(Of Sheet).IsValidItem
    Return UserInteraction.Question(Literals.AskEnsureWantMoveSheetToThisNewPosition)
  End Function
End Class
