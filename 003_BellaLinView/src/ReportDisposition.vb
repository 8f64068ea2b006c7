' Hosts a report's sheets as tabs in a templated tab control, with one SheetView per model sheet,
' and exposes the selected sheet and panel as dependency properties. Setting Report, or applying
' the template, clears the tabs and rebuilds them through LoadSheetViews, which makes sure at
' least one sheet with at least one panel exists. Panel activation inside any sheet and changes to
' SelectedSheetView both go through RaiseSelectedPanelViewChanged, which refreshes
' SelectedPanelView once the rebuild has finished. Dragging tabs reorders the report's sheet list
' to match, and removed tabs are disposed. Export to Excel gathers every panel of the selected
' sheet into one workbook, while other non-image types print those panels as one composite
' document.
Imports ValmeZo
Imports DorsaVel
Imports DorsaVel.Controls
Imports DevExpress.Xpf.Printing
Imports DevExpress.Xpf.Spreadsheet
Imports DevExpress.Xpf.Core
Imports System.Collections.ObjectModel
Imports ObviDex

Public Class ReportDisposition : Inherits Control : Implements IPrintableWithCustomExport

#Region "Dependency properties"

    ''' <summary>
    ''' Registered with no metadata, so it defaults to Nothing and nothing in this class reacts when
    ''' it changes.
    ''' </summary>
    Public Shared ReadOnly GlobalPredicatesProperty As DependencyProperty = _
        DependencyProperty.Register("GlobalPredicates", GetType(MultiPredicate), GetType(ReportDisposition))


    ''' <summary>
    ''' With no metadata the default is False, and no callback runs on change.
    ''' </summary>
    Public Shared ReadOnly ShowPredicatesProperty As DependencyProperty = _
        DependencyProperty.Register("ShowPredicates", GetType(Boolean), GetType(ReportDisposition))

    Public Property GlobalPredicates As MultiPredicate
        Get
            Return GetValue(GlobalPredicatesProperty)
        End Get
        Set(value As MultiPredicate)
            SetValue(GlobalPredicatesProperty, value)
        End Set
    End Property


    Public Property ShowPredicates As Boolean
        Get
            Return GetValue(ShowPredicatesProperty)
        End Get
        Set(value As Boolean)
            SetValue(ShowPredicatesProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True; the change callback exists because NewSheetCommand's can-execute reads
    ''' this property and must be told to re-query it.
    ''' </summary>
    Public Shared ReadOnly AllowEditSheetsProperty As DependencyProperty = _
        DependencyProperty.Register("AllowEditSheets", GetType(Boolean), GetType(ReportDisposition), _
            New FrameworkPropertyMetadata(True, AddressOf OnAllowCreateSheetsChanged))

    Public Property AllowEditSheets As Boolean
        Get
            Return GetValue(AllowEditSheetsProperty)
        End Get
        Set(value As Boolean)
            SetValue(AllowEditSheetsProperty, value)
        End Set
    End Property

    Private Shared Sub OnAllowCreateSheetsChanged(rd As ReportDisposition, e As DependencyPropertyChangedEventArgs)
        rd.NewSheetCommand.RaiseCanExecuteChanged()
    End Sub

    ''' <summary>
    ''' A new Report rebuilds all tabs; if the template is not applied yet, LoadSheetViews returns
    ''' early and OnApplyTemplate does the rebuild later.
    ''' </summary>
    Public Shared ReadOnly ReportProperty As DependencyProperty = _
        DependencyProperty.Register("Report", GetType(Models.IReport), GetType(ReportDisposition), _
            New FrameworkPropertyMetadata(AddressOf OnReportChanged))

    Public Property Report As Models.IReport
        Get
            Return GetValue(ReportProperty)
        End Get
        Set(value As Models.IReport)
            SetValue(ReportProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Nothing when there is no Report, which LoadSheetViews checks before using it.
    ''' </summary>
    Private ReadOnly Property Sheets As List(Of Models.Sheet)
        Get
            Return Report?.Sheets
        End Get
    End Property


    Private Shared Sub OnReportChanged(rd As ReportDisposition, e As DependencyPropertyChangedEventArgs)
        rd.LoadSheetViews()
    End Sub


    ''' <summary>
    ''' NewSheet relies on this holding the newly selected tab right after it changes SelectedIndex.
    ''' </summary>
    Public Shared ReadOnly SelectedSheetViewProperty As DependencyProperty = _
        DependencyProperty.Register("SelectedSheetView", GetType(SheetView), GetType(ReportDisposition),
            New FrameworkPropertyMetadata(AddressOf OnSelectedSheetViewChanged))
    Public Property SelectedSheetView As SheetView
        Get
            Return GetValue(SelectedSheetViewProperty)
        End Get
        Set(value As SheetView)
            SetValue(SelectedSheetViewProperty, value)
        End Set
    End Property

    Private Shared Sub OnSelectedSheetViewChanged(rd As ReportDisposition, e As DependencyPropertyChangedEventArgs)
        rd.RaiseSelectedPanelViewChanged(rd, EventArgs.Empty)
    End Sub


    ''' <summary>
    ''' The key is private, so SelectedPanelViewModel changes only when a value is assigned through
    ''' the SelectedPanelView setter.
    ''' </summary>
    Private Shared ReadOnly SelectedPanelViewModelPropertyKey As DependencyPropertyKey = _
        DependencyProperty.RegisterReadOnly("SelectedPanelViewModel", GetType(PanelViewModel), GetType(ReportDisposition), New FrameworkPropertyMetadata())
    Public Shared ReadOnly SelectedPanelViewModelProperty As DependencyProperty = SelectedPanelViewModelPropertyKey.DependencyProperty

    Public Shared ReadOnly SelectedPanelViewProperty As DependencyProperty = _
        DependencyProperty.Register("SelectedPanelView", GetType(PanelView), GetType(ReportDisposition), _
            New FrameworkPropertyMetadata())
    Public Property SelectedPanelView As PanelView
        Get
            Return GetValue(SelectedPanelViewProperty)
        End Get
        Set(value As PanelView)
            SetValue(SelectedPanelViewProperty, value)
            ' The panel's DataContext serves as its view model; it becomes Nothing when the panel
            ' is Nothing.
            SetValue(SelectedPanelViewModelPropertyKey, value?.DataContext)
        End Set
    End Property

    Public ReadOnly Property SelectedPanelViewModel As PanelViewModel
        Get
            Return GetValue(SelectedPanelViewModelProperty)
        End Get
    End Property

#End Region

#Region "Comandos"

    ''' <summary>
    ''' Runs the parameterless NewSheet; can-execute mirrors AllowEditSheets.
    ''' </summary>
    Public ReadOnly Property NewSheetCommand As New Comando(AddressOf NewSheet, Function() AllowEditSheets)

#End Region

    ''' <summary>
    ''' WithEvents makes the Handles clauses on TabRemoved and TabItemMovido follow whatever tab
    ''' control OnApplyTemplate assigns here.
    ''' </summary>
    Private WithEvents _TabControl As TabControlMultiline

    ''' <summary>
    ''' Loads the control template from a pack URI resource dictionary, keyed by this type, and
    ''' makes it the default Template for every instance.
    ''' </summary>
    Shared Sub New()
        Dim res As New ResourceDictionary With {
                .Source = New Uri("pack://application:,,,/BellaLin;component/View/Themes/ReportDispositionTemplate.xaml", UriKind.Absolute)
        }
        Control.TemplateProperty.OverrideMetadata(GetType(ReportDisposition), New FrameworkPropertyMetadata(res(GetType(ReportDisposition))))
    End Sub

    Public Overrides Sub OnApplyTemplate()
        MyBase.OnApplyTemplate()
        ' The template must contain an element named "TabControl"; MinimizePanels, LoadSheetViews,
        ' SaveLayouts and OnReportFontPropertiesMightHaveChanged return or skip when it is
        ' Nothing.
        _TabControl = Template.FindName("TabControl", Me)
        ' Needed because Report may have been set before the template existed.
        LoadSheetViews()
    End Sub

    Public Sub MinimizePanels()
        If _TabControl IsNot Nothing Then
            ' The typed loop casts every item to SheetView, unlike SheetViews, which filters.
            For Each sheetView As SheetView In _TabControl.Items
                sheetView.MinimizarPaneles()
            Next
        End If
    End Sub

    ''' <summary>
    ''' While False, selection and dock-activation events are ignored, so adding tabs during a
    ''' rebuild does not load content for each intermediate selection; LoadSheetViews loads it once
    ''' at the end.
    ''' </summary>
    Private SheetsInitialized As Boolean

    Private Sub LoadSheetViews()
        ' Reset before any early return so events stay suppressed until the tabs have been
        ' rebuilt.
        SheetsInitialized = False
        If _TabControl Is Nothing Then Return
        ClearSheets()
        If Sheets IsNot Nothing Then
            ' Each sheet with EsVisible set is selected as it is added, so the last visible one
            ' ends up selected.
            Sheets.ForEach(Sub(sheet) AddNewSheet(sheet))
            SheetsInitialized = True

            Dim firstSheet As Models.Sheet = Sheets.FirstOrDefault()
            ' An empty report gets one sheet from NewSheet, which reads it back from Sheets
            ' afterwards.
            If firstSheet Is Nothing Then
                NewSheet()
                firstSheet = Sheets.First()
            End If
            ' Only the first sheet is forced to have a panel; for example, with two sheets where
            ' the first has none, its view gets one even when it is not the selected tab.
            If firstSheet.Paneles.Count = 0 Then
                SheetViewOf(firstSheet).NuevoPanel()
            End If
        End If
        ' This loads the selected sheet's content; with no report, it clears SelectedPanelView.
        OnSelectedItemChanged()
    End Sub

    Public Sub NewSheet()
        ' Report must be the concrete Models.Report here, or DirectCast throws.
        AddNewSheet(DirectCast(Report, Models.Report).NewSheet())
        _TabControl.SelectedIndex = _TabControl.Items.Count - 1
        SelectedSheetView.NuevoPanel()
    End Sub

    ''' <summary>
    ''' The handler added here is removed in DisposeSheet, so every view created must pass through
    ''' DisposeSheet.
    ''' </summary>
    Private Function NewSheet(hoja As Models.Sheet) As SheetView
        Dim sheetView As New SheetView(hoja)
        AddHandler sheetView.DockLayout.DockItemActivated, AddressOf RaiseSelectedPanelViewChanged
        Return sheetView
    End Function

    Private Sub AddNewSheet(hoja As Models.Sheet)
        Dim sheetView As SheetView = NewSheet(hoja)
        _TabControl.Items.Add(sheetView)

        If hoja.EsVisible Then
            _TabControl.SelectedItem = sheetView
        End If
    End Sub

    ''' <summary>
    ''' Places the new view right after sheetViewFrom: with it at index 2, the new tab goes to 3;
    ''' when sheetViewFrom is not a tab, IndexOf gives -1 and the tab goes first. Only the view is
    ''' added; Sheets is not changed.
    ''' </summary>
    Public Function InsertSheet(sheet As Models.Sheet, sheetViewFrom As SheetView) As SheetView
        Dim sheetView As SheetView = NewSheet(sheet)
        _TabControl.Items.Insert(SheetViewIndex(sheetViewFrom) + 1, sheetView)
        _TabControl.SelectedItem = sheetView
        Return sheetView
    End Function

    Public Function InsertNewSheet(sheet As Models.Sheet, sheetViewFrom As SheetView) As SheetView
        Dim sheetView As SheetView = InsertSheet(sheet, sheetViewFrom)
        sheetView.NuevoPanel()
        Return sheetView
    End Function


    ''' <summary>
    ''' Disposal of the view happens in OnTabRemoved when the tab control raises TabRemoved for it.
    ''' </summary>
    Public Sub RemoveSheet(sheetView As SheetView)
        If sheetView Is Nothing Then Return
        _TabControl.RemoveTabItem(sheetView)
    End Sub

    Private Function SheetViewIndex(sheetView As SheetView)
        Return _TabControl.Items.IndexOf(sheetView)
    End Function

    ''' <summary>
    ''' Skips items that are not SheetView instead of failing on them.
    ''' </summary>
    Private Function SheetViews() As IEnumerable(Of SheetView)
        Return _TabControl.Items _
            .Cast(Of Object) _
            .Where(Function(sheetView) TypeOf sheetView Is SheetView) _
            .Select(Function(sheetView) DirectCast(sheetView, SheetView))
    End Function


    ''' <summary>
    ''' Matches by reference; returns Nothing when the sheet has no view.
    ''' </summary>
    Public Function SheetViewOf(sheet As Models.Sheet) As SheetView
        Return SheetViews.FirstOrDefault(Function(sv) sv.Sheet Is sheet)
    End Function

    Public Sub SaveLayouts()
        If _TabControl Is Nothing Then Return
        ' Runs first so each layout is saved with its panels already minimized.
        MinimizePanels()
        For Each sheetView As SheetView In _TabControl.Items
            sheetView.GuardarLayout()
        Next
    End Sub

    Private Sub ClearSheets()
        ' The list is copied with ToList so tabs can be removed while looping; False sorts before
        ' True, so unselected tabs go first and the selected one last.
        For Each sheetView As SheetView In _TabControl.Items.Cast(Of Object).Select(Function(item) CType(item, SheetView)).OrderBy(Function(item) item.IsSelected).ToList()
            _TabControl.RemoveTabItem(sheetView)
        Next
    End Sub

    ''' <summary>
    ''' Shared by DockItemActivated on every sheet view and by the SelectedSheetView change
    ''' callback.
    ''' </summary>
    Private Sub RaiseSelectedPanelViewChanged(sender As Object, e As EventArgs)
        If SheetsInitialized Then
            OnSelectedItemChanged()
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected sheet's content if needed, then takes its selected panel; with no
    ''' selected sheet both SelectedPanelView and SelectedPanelViewModel become Nothing.
    ''' </summary>
    Private Sub OnSelectedItemChanged()
        SelectedSheetView?.CargarContenidoSiDebe()
        SelectedPanelView = SelectedSheetView?.PanelViewSeleccionado
    End Sub

    ''' <summary>
    ''' Covers tabs removed by ClearSheets, RemoveSheet and the tab control itself.
    ''' </summary>
    Public Sub OnTabRemoved(sender As Object, e As TabControlTabRemovedEventArgs) Handles _TabControl.TabRemoved
        DisposeSheet(CType(e.Item, SheetView))
    End Sub

    Public Sub OnReportFontPropertiesMightHaveChanged()
        If _TabControl IsNot Nothing Then
            ' Only views whose content is loaded are notified.
            For Each sheetView As SheetView In _TabControl.Items
                If sheetView.IsContentLoaded Then
                    sheetView.NotifyPropertiesLinkedToReportMayHaveChanged()
                End If
            Next
        End If
    End Sub

    Private Sub OnReorder() Handles _TabControl.TabItemMovido
        ' En este evento se acomodan las hojas para que coincidan con el orden en que aparecen en el control.
        For i As Integer = 0 To _TabControl.Items.Count - 1
            Dim sheetView As SheetView = _TabControl.Items(i)
            ' Example: tabs [B, A] over Sheets [A, B]: at i = 0, B is at 1, so it is moved to 0,
            ' giving [B, A]; at i = 1, A already matches.
            If Sheets.IndexOf(sheetView.Sheet) <> i Then
                Sheets.Remove(sheetView.Sheet)
                Sheets.Insert(i, sheetView.Sheet)
            End If
        Next

        ' Report must be the concrete Models.Report here, or DirectCast throws.
        DirectCast(Report, Models.Report).ExecutePendingPanels()
    End Sub

    Private Sub DisposeSheet(s As SheetView)
        ' Detached before disposing so the disposed view's dock layout no longer calls into this
        ' control.
        RemoveHandler s.DockLayout.DockItemActivated, AddressOf RaiseSelectedPanelViewChanged
        s.Dispose()
    End Sub

    ''' <summary>
    ''' Disposes each view but leaves it in the tab control.
    ''' </summary>
    Friend Sub Dispose()
        For Each sheet As SheetView In _TabControl.Items
            DisposeSheet(sheet)
        Next
    End Sub

    ''' <summary>
    ''' Every export type except Image goes through CustomExport.
    ''' </summary>
    Private Function IsCustomPrintableForType(exportType As ExportTypes) As Boolean Implements IPrintableWithCustomExport.IsCustomPrintableForType
        Return exportType <> ExportTypes.Image
    End Function

    Private Sub CustomExport(exportType As ExportTypes, file As IO.FileInfo) Implements IPrintableWithCustomExport.CustomExport
        ' Excel builds one workbook with a worksheet per panel; every other type here is printed
        ' from a composite link.
        If exportType = ExportTypes.EXCEL Then
            ExportToExcel(file)
        Else
            Exportacion.Exportar(PrintableLink(), exportType, file)
        End If
    End Sub

    ''' <summary>
    ''' Uses only the selected sheet's panels, each becoming one link with a page break after it, so
    ''' every panel starts on a new page.
    ''' </summary>
    Private Function PrintableLink() As LinkBase
        Dim links As New List(Of TemplatedLink)

        For Each p As PanelView In SelectedSheetView.PanelViews()
            links.Add(Exportacion.CrearDocumentoExportar(p.ActualView, Nothing))
        Next

        Dim composite As New CompositeLink(links)
        For Each l In composite.Links
            composite.PageBreaks.Add(New PageBreakInfo(l) With {.PageBreakAfter = True})
        Next

        Return composite
    End Function

    Private Sub ExportToExcel(file As IO.FileInfo)

        Using spreadsheet As New SpreadsheetControl
            ' The new document starts with one worksheet, which is removed below once the panels
            ' have been added.
            spreadsheet.CreateNewDocument()

            For Each p As PanelView In SelectedSheetView.PanelViews()
                Using internalSpreadsheet As New SpreadsheetControl
                    ' Each panel is exported to a temporary Excel file and loaded back so its
                    ' worksheet can be copied.
                    Dim tempFile As IO.FileInfo = Exportacion.Exportar(p.ActualView, ExportTypes.EXCEL, p.Name, False)
                    internalSpreadsheet.LoadDocument(tempFile.FullName)

                    Dim newSheet As DevExpress.Spreadsheet.Worksheet

                    ' An empty panel name leaves the worksheet with the default name Add gives it.
                    If String.IsNullOrEmpty(p.Panel.Nombre) Then
                        newSheet = spreadsheet.Document.Worksheets.Add()
                    Else
                        newSheet = spreadsheet.Document.Worksheets.Add(p.Panel.Nombre)
                    End If

                    ' Single requires the panel's export to contain exactly one worksheet.
                    newSheet.CopyFrom(internalSpreadsheet.Document.Worksheets.Single())

                    tempFile.Delete()

                End Using
            Next

            ' Add appends, so the starting worksheet stays at index 0; with three panels there are
            ' four sheets, and removing the first leaves three, while with no panels the empty
            ' sheet is kept so the workbook still has one.
            If spreadsheet.Document.Worksheets.Count > 1 Then
                spreadsheet.Document.Worksheets.RemoveAt(0)
            End If
            spreadsheet.SaveDocument(file.FullName)
        End Using
    End Sub

End Class
