' These are the tree nodes of a report explorer: one abstract container node and two concrete
' kinds, one for a dashboard's top level and one for a folder inside it. The base class wraps an
' IContainer of IReportBase. It turns each model child into a NodeReport or a NodeReportFolder
' through ChildSelector, and it passes add, insert and remove requests to that container. Its
' commands create reports and folders, import a report from another .rep file, and switch sheet
' display on the dashboard. Under Option Compare Text, every string comparison with = in this file
' ignores case.
Option Compare Text
Imports DorsaVel.Inputs.ChangeValue
Imports Sydadex.Sql
Imports System.IO
Imports System.Windows
Imports BellaLin.Models
Imports ValmeZo
Imports ValmeZo.Language
Imports DorsaVel
Imports DorsaVel.Paneles
Imports DorsaVel.Recursos

Public MustInherit Class NodeReportContainer
   Inherits NodeBaseForReports
   Implements INodeContainer(Of IReportBase)
   ''' <summary>
   ''' The model container that add, insert, remove and import calls act on; the folder node also
   ''' exposes it as its Item.
   ''' </summary>
   Protected ReportBaseContainer As IContainer(Of IReportBase)

   Public ReadOnly Property NewReportCommand As Comando = New Comando(
      Literals.NewReport,
      Sub() NewReport(),
      Function() Dashboard?.IsReadOnly = False)

   Public ReadOnly Property NewFolderCommand As Comando = New Comando(
      Literals.NewFolder,
      Sub() NewFolder(),
      Function() Dashboard?.IsReadOnly = False)

   ''' <summary>
   ''' Passes Nothing as its predicate, so it has no read-only test of its own; Commands offers it
   ''' only on a writable dashboard that has a window.
   ''' </summary>
   Public ReadOnly Property ImportReportCommand As Comando = New Comando(
      Literals.ImportReport,
      Sub() ImportReport(),
      Nothing)

   ''' <summary>
   ''' The Show and Hide predicates are opposite: Show is enabled only while sheets are hidden, and
   ''' Hide only while they are shown.
   ''' </summary>
   Public ReadOnly Property ShowSheetsCommand As Comando = New Comando(
      Literals.ShowSheets,
      Sub() ChangeShowSheets(True),
      Function() Not Dashboard.ShowSheetsInReportExplorer) With {.BindVisibility = True}

   Public ReadOnly Property HideSheetsCommand As Comando = New Comando(
      Literals.HideSheets,
      Sub() ChangeShowSheets(False),
      Function() Dashboard.ShowSheetsInReportExplorer) With {.BindVisibility = True}

   Public Sub New(reportContainer As IContainer(Of IReportBase), dashboard As Dashboard,
                  wc As WindowContent, changeSelected As Boolean)

      MyBase.New(dashboard, wc, changeSelected)
      ReportBaseContainer = reportContainer
      AutoExpandir = True
      ' Commands is an iterator, so the sequence stored in Comandos runs only when enumerated;
      ' derived overrides read fields that their own constructors set after this base constructor
      ' returns.
      ConstructorNodos = Function(a) ChildSelector(CType(a, IReportBase))
      Comandos = Commands()
   End Sub

   ''' <summary>
   ''' Saves the setting on the dashboard, then calls Actualizar so the tree reflects it.
   ''' </summary>
   Private Sub ChangeShowSheets(showSheets As Boolean)
      Dashboard.ShowSheetsInReportExplorer = showSheets
      Actualizar()
   End Sub

   Private Sub NewReport()
      Dim report = Dashboard.CreateReport()
      Me.AddNewChild(report)
      WindowContent?.OpenReport(report)
   End Sub

   ''' <summary>
   ''' Exits quietly on a cancelled dialog and with a message on each rejected file. One report is
   ''' imported directly; several open a selection panel.
   ''' </summary>
   Private Sub ImportReport()
      Dim options = New OpenFileDialogOptions()
      options.Extensions = {FileExtensions.rep}
      options.InitialDirectory = (TryCast(Dashboard?.ReportDefinition?.Location, FileLocation)) _
         ?.File?.Directory
      options.Title = Literals.SelectTheFileFromWhichWantImportTheReport

      Dim file = OpenFileDialog.SelectFile(options)

      If file Is Nothing Then Exit Sub

      If Not file.ExistsNow Then
         UserInteraction.BoxError(String.Format(Literals.TheFileParameterBetweenQuotesDoesNotExists, file))
         Exit Sub
      End If

      ' Rejects the file that is already open, compared by Localizator (case-insensitive if it is
      ' a string).
      If file.ToFileLocation().Localizator = Dashboard?.ReportDefinition?.Localizator Then
         UserInteraction.BoxError(Literals.TheSelectedFileIsTheSameOneCurrentlyOpen)
         Exit Sub
      End If

      Dim dashboardImport As Dashboard = Nothing
      Try
         ' A read error shows a message and leaves dashboardImport as Nothing, so the next check
         ' exits.
         dashboardImport = file.SydadexDeserialize(Of Dashboard)()
      Catch ex As Exception
         UserInteraction.Box(Literals.AnErrorOccurredWhileReadingTheFile)
      End Try

      If dashboardImport Is Nothing Then Exit Sub

      ' Reports are only imported between dashboards that share a CatalogGuid.
      If dashboardImport.CatalogGuid <> Dashboard.CatalogGuid Then
         UserInteraction.BoxWarning(Literals.TheReportsDoNotUseTheSameCatalogs)
         Exit Sub
      End If

      If dashboardImport.ActualReports.Count = 0 Then
         UserInteraction.BoxWarning(Literals.TheSelectedFileDoesNotContainAnyReport)
         Exit Sub
      End If

      ' A lone report takes the file's name; for example, importing "Sales.rep" gives a report
      ' named "Sales".
      If dashboardImport.ActualReports.Count = 1 Then
         ' Renombramos el informe con el nombre del archivo del que procede
         dashboardImport.ActualReports.Single.Name = file.NameWithoutExtension()
         ImportReport(dashboardImport.ActualReports.Single)
         Exit Sub
      End If

      ' Shows the imported dashboard as its own tree; ValidateReportToImport rejects folder
      ' choices, and Nothing means the user cancelled.
      Dim report = PanelSeleccionNodo.Seleccionar(Of NodeReport)(Literals.SelectTheReportToImport,
         New NodeDashboardReports(dashboardImport, WindowContent, ChangeSelected), AddressOf ValidateReportToImport)

      If report Is Nothing Then Exit Sub

      ImportReport(CType(report.Item, Report))
   End Sub

   Private Sub ImportReport(report As Report)
      ' Uses the report that the container's ImportReport returns, not the argument, for the node,
      ' the change notice and opening.
      report = ReportBaseContainer.ImportReport(report)

      AddItem(report)

      NotifyNodeChanged()

      WindowContent?.OpenReport(report)
   End Sub

   Private Function ValidateReportToImport(n As Nodo) As Boolean
      If Not TypeOf n Is NodeReport Then
         UserInteraction.BoxWarning(Literals.AReportMustBeSelected)
         Return False
      End If
      Return True
   End Function

   ''' <summary>
   ''' A cancelled or empty name adds no folder.
   ''' </summary>
   Private Sub NewFolder()
      Dim name = PanelCampoTexto.PreguntarTexto(Literals.FolderName, Literals.NewFolder, "")
      If name.NotIsNullOrEmpty Then
         Me.AddNewChild(New ReportContainer With {.Name = name})
      End If
   End Sub

   ''' <summary>
   ''' Reports become leaf nodes and any IReportContainer becomes a nested folder node, so folders
   ''' recurse; any other IReportBase type throws.
   ''' </summary>
   Private Function ChildSelector(base As IReportBase) As Nodo
      If TypeOf base Is Report Then
         Return New NodeReport(CType(base, Report), WindowContent, ChangeSelected)

      ElseIf TypeOf base Is IReportContainer Then
         Return New NodeReportFolder(base.Cast(Of IReportContainer)(), Dashboard, WindowContent, ChangeSelected)
      Else
         Throw New NotImplementedException()
      End If
   End Function

   Public Sub AddItemInModel(item As IReportBase) Implements INodeContainer(Of IReportBase).AddItemInModel
      ReportBaseContainer.AddItem(item)
   End Sub

   Public Sub InsertItemInModel(item As IReportBase, indexItem As IReportBase) Implements INodeContainer(Of IReportBase).InsertItemInModel
      ReportBaseContainer.InsertItem(item, indexItem)
   End Sub

   Public Sub RemoveItemFromModel(item As IReportBase) Implements INodeContainer(Of IReportBase).RemoveItemFromModel
      ReportBaseContainer.RemoveItem(item)
   End Sub

   Protected Overrides Sub NodoPreviewDragEnter(sender As Object, e As DragEventArgs)

   End Sub

   ''' <summary>
   ''' A read-only dashboard yields no commands. Without a WindowContent, only the folder and sheet
   ''' commands remain, because the new and imported reports could not be opened.
   ''' </summary>
   Public Overridable Iterator Function Commands() As IEnumerable(Of Comando)
      If Dashboard.IsReadOnly Then Exit Function

      If WindowContent IsNot Nothing Then
         Yield NewReportCommand
      End If

      Yield NewFolderCommand

      If WindowContent IsNot Nothing Then
         Yield ImportReportCommand
      End If

      Yield ShowSheetsCommand
      Yield HideSheetsCommand
   End Function
End Class

''' <summary>
''' The top-level node, where the dashboard serves as both the model container and the dashboard,
''' and its Reports are the children.
''' </summary>
Public Class NodeDashboardReports
   Inherits NodeReportContainer

   Public Sub New(dashboard As Dashboard, wc As WindowContent)
      Me.New(dashboard, wc, True)
   End Sub

   Public Sub New(dashboard As Dashboard,
                  wc As WindowContent, changeSelected As Boolean)

      ' The dashboard is passed twice: as the container that gets edits and as the dashboard used
      ' by the commands.
      MyBase.New(dashboard, dashboard, wc, changeSelected)
      MostrarComoPadre = False
      ObtenedorHijos = Function()
                          Return dashboard.Reports
                       End Function
   End Sub

   Public Overrides Function Commands() As IEnumerable(Of Comando)
      ' The documentation commands are appended even when the base yields nothing on a read-only
      ' dashboard.
      Return MyBase.Commands().Concat(Dashboard.DocumentationCommands())
   End Function

   Public Overrides Function DeletePrompt() As String
      Throw New NotImplementedException()
   End Function
End Class

Public Class NodeReportFolder
   Inherits NodeReportContainer
   Implements INodeReorganizable(Of IReportBase)

   Private ReadOnly ShowPropertiesCommand As Comando

   Public Overloads ReadOnly Property Item As IReportBase _
      Implements INodeReorganizable(Of IReportBase).Item
      Get
         ' The folder model given to the constructor is also an IReportBase, so it is cast back
         ' from the container field.
         Return CType(ReportBaseContainer, IReportBase)
      End Get
   End Property

   Public Sub New(reportBase As IReportContainer, reportDashboard As Dashboard,
                  wc As WindowContent, changeSelected As Boolean)

      MyBase.New(reportBase, reportDashboard, wc, changeSelected)

      ' Assigned only after the base constructor has stored the lazy Commands sequence, which
      ' reads this field later.
      ShowPropertiesCommand = New Comando(Literals.Properties, AddressOf ShowProperties,
                              Function() Dashboard?.IsReadOnly = False)

      Icono = BitmapImage("/Resources/img/16x16/folder_closed.png")
      Texto = reportBase.Name
      ObtenedorHijos = Function() reportBase.Items
      Focusable = False
   End Sub

   Private Sub ShowProperties()
      Dim name = PanelCampoTexto.PreguntarTexto(Literals.FolderName, Literals.Properties, Item.Name)
      ' Cancelling, or entering the same name, changes nothing; with case-insensitive comparison,
      ' renaming "Sales" to "sales" is also ignored.
      If name Is Nothing OrElse name = Item.Name Then Exit Sub
      Item.Name = name
      Texto = name
   End Sub

   Public Overrides Function DeletePrompt() As String
      Return String.Format(Literals.AskWantToDeleteTheFolderParameterBetweenQuotesAndAllItsContents, Item.Name)
   End Function

   ''' <summary>
   ''' The order is properties, the base commands, open and edit documentation, then delete. Unlike
   ''' the top-level node, a read-only dashboard yields nothing here.
   ''' </summary>
   Public Overrides Iterator Function Commands() As IEnumerable(Of Comando)
      If Dashboard.IsReadOnly Then Exit Function

      Yield ShowPropertiesCommand

      For Each e In MyBase.Commands()
         Yield e
      Next

      Dim openDocumentationCommand = Wpf.ExtensionesDeDocumentable.CreateOpenDocumentationCommand(Item)
      Yield openDocumentationCommand
      ' The edit command receives the open command created just before it.
      Yield Wpf.ExtensionesDeDocumentable.CreateEditDocumentationCommand(Item, openDocumentationCommand)
      Yield DeleteCommand
   End Function
End Class
