' Wraps a Report model for the view layer: it exposes the report's name, visibility, predicates
' and read-only state, and offers commands that add, insert, duplicate, edit and remove sheets.
' Each sheet operation first changes the model and then, when a ReportDisposition is attached,
' passes the new or affected sheet to it along with the neighbouring sheet's view. Views are
' always found through SheetViewOf, so every view step is skipped while ReportDisposition is
' Nothing. Commands that depend on IsReadOnly or on the selected sheet view are refreshed by
' RaiseCommandsCanExecuteChanged and by the SelectedSheetView setter.
Imports BellaLin.Models
Imports ValmeZo
Imports ValmeZo.Language
Imports ValmeZo.Model
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Paneles

Public Class ReportViewModel
  Inherits ViewModelBase(Of IReport)
  Public Sub New(report As Report, wc As WindowContent)
    MyBase.New(report)
  End Sub

  Public Property SelectedPanelView As PanelView
    Get
      Return _SelectedPanelView
    End Get
    Set(value As PanelView)
      ' SelectedPanelViewModel is derived from this view's DataContext, so both names are raised
      ' together.
      _SelectedPanelView = value
      RaisePropertyChanged("SelectedPanelView")
      RaisePropertyChanged("SelectedPanelViewModel")
    End Set
  End Property
  Private _SelectedPanelView As PanelView
  Public ReadOnly Property SelectedPanelViewModel As PanelViewModel
    Get
      Return CType(SelectedPanelView?.DataContext, PanelViewModel)
    End Get
  End Property
  Public Property SelectedSheetView As SheetView
    Get
      Return _SelectedSheetView
    End Get
    Set(value As SheetView)
      _SelectedSheetView = value
      RaisePropertyChanged("SelectedSheetView")
      ' NewQueryCommand can only run with a sheet view selected, so its enabled state changes with
      ' this property.
      NewQueryCommand.RaiseCanExecuteChanged()
    End Set
  End Property
  Private _SelectedSheetView As SheetView
  ''' <summary>
  ''' Optional; while it is Nothing, sheet changes reach only the model, and SheetViewOf returns
  ''' Nothing.
  ''' </summary>
  Public Property ReportDisposition As ReportDisposition

  Public ReadOnly Property Name As String
    Get
      ' A null or empty model name is shown as the NewReport literal, which ToString also returns.
      If String.IsNullOrEmpty(Report.Name) Then
        Return Literals.NewReport
      Else
        Return Report.Name
      End If
    End Get
  End Property
  Public Property IsVisible As Boolean
    Get
      Return Report.IsVisible
    End Get
    Set(ByVal value As Boolean)
      Report.IsVisible = value
      RaisePropertyChanged("IsVisible")
    End Set
  End Property
  Public ReadOnly Property Predicates As MultiPredicate
    Get
      Return Report.Predicados
    End Get
  End Property

  Public ReadOnly Property IsReadOnly As Boolean
    Get
      Return Dashboard.IsReadOnly
    End Get
  End Property


  Public ReadOnly Property Dashboard As Dashboard
    Get
      Return Report.Dashboard
    End Get
  End Property
  Public ReadOnly Property Report As Report
    Get
      Return CType(Model, Report)
    End Get
  End Property

#Region "Mandar comandos"
  Friend Sub ExecuteAll()
    SelectedSheetView?.NotifyReportUpdateRequested()
    Report.ExecuteAll()
  End Sub
  Friend Sub RaisePropertyChangedHierarchically()
    ' A null property name tells bindings to re-read every property of this object; the selected
    ' sheet view is then told that its report-linked values may be stale.
    RaisePropertyChanged(Nothing)
    SelectedSheetView?.NotifyPropertiesLinkedToReportMayHaveChanged()
  End Sub
  Protected Overrides Sub RaiseCommandsCanExecuteChanged()
    NewQueryCommand.RaiseCanExecuteChanged()
    DuplicateSheetCommand.RaiseCanExecuteChanged()
    InsertNewSheetCommand.RaiseCanExecuteChanged()
    SheetPropertiesCommand.RaiseCanExecuteChanged()
    RemoveSheetCommand.RaiseCanExecuteChanged()
  End Sub
#End Region

#Region "Nueva analysis"
  ''' <summary>
  ''' NewPanel assumes a selected sheet view, so calling it directly with none selected fails; the
  ''' command's check prevents that.
  ''' </summary>
  Public ReadOnly Property NewQueryCommand As Comando = New Comando(Sub() NewPanel(), Function() SelectedSheetView IsNot Nothing AndAlso Not IsReadOnly)
  Public Sub NewPanel()
    SelectedSheetView.NuevoPanel()
  End Sub
#End Region

#Region "Propiedades del informeo"
  Public Property PropertiesCommand As New Comando(Literals.Properties, AddressOf ShowProperties, Function() Not IsReadOnly)
  Friend Sub ShowProperties()
    ' The name and fonts are refreshed only when the dialog returns True.
    If PanelReportProperties.Show(Report) Then
      RaisePropertyChanged("Name")
      ReportDisposition?.OnReportFontPropertiesMightHaveChanged()
    End If
  End Sub
#End Region

#Region "Borrar informe"
  Public Property DeleteCommand As New Comando(Literals.Delete, AddressOf Delete, Nothing) With {.Icono = Recursos.BitmapImage("/Resources/img/16x16/delete2.png")}
  Private Sub Delete()

  End Sub
#End Region

#Region "Nueva hoja luego de la seleccionada"
  Public ReadOnly Property InsertNewSheetCommand As New Comando(Sub(a As BellaLin.View.SheetView) InsertNewSheetView(a), Function() Not IsReadOnly)
  Private Sub InsertNewSheetView(sheetViewFrom As SheetView)
    InsertNewSheet(sheetViewFrom.Sheet)
  End Sub
  Public Sub InsertNewSheet(sheetFrom As Sheet)
    ' The new sheet goes just after sheetFrom: if sheetFrom has index 2, it is inserted at 3.
    Dim s = Report.InsertNewSheet(Report.Sheets.IndexOf(sheetFrom) + 1)
    ReportDisposition?.InsertNewSheet(s, SheetViewOf(sheetFrom))
  End Sub
#End Region


#Region "Añadir hoja"
  Public Sub AddSheet(sheet As Sheet)
    ' The view of the current last sheet is captured before Add, because after Add LastOrDefault
    ' would return the new sheet, which has no view yet.
    Dim lastSheetView = SheetViewOf(Report.Sheets.LastOrDefault)
    ' The back-reference is set before the sheet joins the collection.
    sheet.Report = Report
    Report.Sheets.Add(sheet)
    ReportDisposition?.InsertSheet(sheet, lastSheetView)
  End Sub
#End Region
#Region "Insertar hoja"
  Public Sub InsertSheet(sheet As Sheet, indexSheet As Sheet)
    sheet.Report = Report

    ' If IndexOf gives -1 for a sheet not in the report, the index becomes 0 and the sheet goes
    ' first.
    Report.Sheets.Insert(Report.Sheets.IndexOf(indexSheet) + 1, sheet)
    ReportDisposition?.InsertSheet(sheet, SheetViewOf(indexSheet))
  End Sub
#End Region
#Region "Duplicar hoja"
  Public ReadOnly Property DuplicateSheetCommand As New Comando(Sub(a As SheetView) DuplicateSheetView(a), Function() Not IsReadOnly)
  Private Sub DuplicateSheetView(sheetView As SheetView)
    DuplicateSheet(sheetView.Sheet)
  End Sub

  Public Sub DuplicateSheet(sheet As Sheet)
    Dim v = SheetViewOf(sheet)
    ' The view's layout is stored through GuardarLayout before Copiar runs, and the copy is placed
    ' after the original's view.
    v?.GuardarLayout()
    Dim s = sheet.Copiar()
    ReportDisposition?.InsertSheet(s, SheetViewOf(sheet))
  End Sub
#End Region

#Region "Editar documentación de la hoja"
  Public ReadOnly Property SheetEditDocumentationCommand As New Comando(Sub(a As SheetView) SheetViewEditDocumentation(a), Function(a) Not IsReadOnly)
  ''' <summary>
  ''' Opening is enabled only for a non-null sheet view whose sheet reports IsDocumented.
  ''' </summary>
  Public ReadOnly Property SheetOpenDocumentationCommand As New Comando(Sub(a As SheetView) SheetViewOpenDocumentation(a), Function(a As SheetView) a IsNot Nothing AndAlso a.Sheet.IsDocumented)
  Private Sub SheetViewOpenDocumentation(sheetView As SheetView)
    sheetView.Sheet.OpenDocumentation()
  End Sub
  Private Sub SheetViewEditDocumentation(sheetView As SheetView)
    sheetView.Sheet.EditDocumentation()
  End Sub
#End Region
#Region "Propiedades de la hoja"
  Public ReadOnly Property SheetPropertiesCommand As New Comando(Sub(a As SheetView) SheetViewProperties(a), Function() Not IsReadOnly)
  Private Sub SheetViewProperties(sheetView As SheetView)
    SheetProperties(sheetView.Sheet)
  End Sub
  Public Sub SheetProperties(sheet As Sheet)
    If VentanaBase.MostrarVentana(New PanelPropiedadesHoja(sheet)) Then
      Dim v = SheetViewOf(sheet)

      If v IsNot Nothing Then
        ' After the dialog confirms, the sheet view's view model reloads from the edited sheet;
        ' its DataContext must implement IViewModel or the cast throws.
        CType(v.DataContext, IViewModel).LoadModel()
      End If
    End If
  End Sub
#End Region

#Region "Borrar hoja"
  Public ReadOnly Property RemoveSheetCommand As New Comando(Sub(a As SheetView) RemoveSheetView(a), Function() Not IsReadOnly)
  Private Sub RemoveSheetView(sheetView As SheetView)
    RemoveSheet(sheetView.Sheet)
  End Sub
  Public Sub RemoveSheetWithoutConfirmation(sheet As sheet)
    ' The view is looked up before Eliminar, and that same reference is handed to the disposition
    ' afterwards.
    Dim v = SheetViewOf(sheet)
    ' The sheet may have no view when no ReportDisposition is attached. The layout is saved before the
    ' sheet is removed.
    v?.GuardarLayout()
    sheet.Eliminar()
    ReportDisposition?.RemoveSheet(v)
  End Sub

  Public Sub RemoveSheet(sheet As sheet)
    ' Removal happens only when the user answers yes.
    If UserInteraction.Question(Literals.AskEnsureWantDeleteThisSheet) Then
      RemoveSheetWithoutConfirmation(sheet)
    End If
  End Sub

#End Region
#Region "Frame de la hoja cuadro de mando"
  Public Function SheetViewOf(sheet As Sheet) As SheetView
    Return ReportDisposition?.SheetViewOf(sheet)
  End Function

  Public Sub SaveLayout()
    ' Unlike the other members, this one requires ReportDisposition to be set.
    ReportDisposition.SaveLayouts()
  End Sub
#End Region
#Region "Performance"
#End Region
  Public Overrides Function ToString() As String
    Return Name
  End Function
End Class
