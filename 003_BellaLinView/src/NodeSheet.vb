' Builds the tree node for one report sheet, offering new, duplicate, properties, documentation
' and delete commands through the shared report view model. Selecting the node opens the sheet in
' the window content and focuses it. Going the other way, the sheet's IsVisibleChanged and
' NameChanged events select the node and refresh its label. WithEvents on _Sheet wires those
' handlers to whichever sheet is assigned.
Imports System.Windows
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql.ExtensionesDeObject
Imports DorsaVel
Imports DorsaVel.Media

Public Class NodeSheet
  Inherits Nodo
  Implements INodeReorganizable(Of Models.Sheet)

  ReadOnly Property WindowContent As WindowContent
  ReadOnly Property ReportViewModel As ReportViewModel
  Private ReadOnly ChangeSelected As Boolean
  Private WithEvents _Sheet As Models.Sheet

  ReadOnly Property Item As Models.Sheet Implements INodeReorganizable(Of Models.Sheet).Item
    Get
      Return _Sheet
    End Get
  End Property

  Sub New(sheet As Models.Sheet, rvm As ReportViewModel, wc As WindowContent, changeSelected As Boolean)
    Me.ChangeSelected = changeSelected
    WindowContent = wc
    ReportViewModel = rvm
    _Sheet = sheet
    Texto = sheet.Nombre
    Icono = DXFunctions.CargarImagenDevExpress("actions", "New_16x16.png")
    ' Menu order: new, duplicate and properties, then the sheet's documentation commands, with
    ' delete last.
    Comandos = {InsertNewSheetCommand, DuplicateCommand, PropertiesCommand}.Concat(sheet.DocumentationCommands()).Concat({RemoveCommand})
  End Sub

  ''' <summary>
  ''' The lambdas read ReportViewModel when they run, not when they are created. Each command is
  ''' enabled only while the view model is not read-only.
  ''' </summary>
  ReadOnly Property InsertNewSheetCommand As New Comando(Literals.NewSheet, Sub() ReportViewModel.InsertNewSheet(Item), Function() Not ReportViewModel.IsReadOnly) With {.Icono = DXFunctions.CargarImagenDevExpress("actions", "AddFile_16x16.png")}
  ReadOnly Property DuplicateCommand As New Comando(Literals.DuplicateSheet, Sub() ReportViewModel.DuplicateSheet(Item), Function() Not ReportViewModel.IsReadOnly) With {.Icono = DXFunctions.CargarImagenDevExpress("edit", "Copy_16x16.png")}
  ReadOnly Property PropertiesCommand As New Comando(Literals.Properties, Sub() ReportViewModel.SheetProperties(Item), Function() Not ReportViewModel.IsReadOnly)
  ReadOnly Property RemoveCommand As New Comando(Literals.Delete, Sub() ReportViewModel.RemoveSheet(Item), Function() Not ReportViewModel.IsReadOnly) With {.Icono = Recursos.BitmapImage("/Resources/img/16x16/delete2.png")}

  Protected Overrides Sub OnSelected(e As RoutedEventArgs)
    MyBase.OnSelected(e)
    ' Marking the routed event handled stops it bubbling to the parent report node's OnSelected.
    e.Handled = True
    ' Skipped during drags and when the node was built with changeSelected False.
    If Not DragDropHelper.IsPerformingDragOperation AndAlso ChangeSelected AndAlso IsSelected AndAlso WindowContent IsNot Nothing Then
      WindowContent.OpenSheet(Item)
      Dispatcher.BeginInvoke(Sub()
                               Focus()
                             End Sub, Windows.Threading.DispatcherPriority.Render)
    End If
  End Sub

  Private Sub OnIsVisibleChanged() Handles _Sheet.IsVisibleChanged
    ' Only ever selects, never deselects: a sheet that becomes visible elsewhere gets its node
    ' selected, while hiding it leaves selection as is.
    If Item.EsVisible AndAlso Not IsSelected Then
      IsSelected = True
    End If
  End Sub

  Private Sub OnNameChanged() Handles _Sheet.NameChanged
    Texto = Item.Nombre
  End Sub
End Class
