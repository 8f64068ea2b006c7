' A DevExpress grid TableView subclass that sets read-only, list-filter and formatted-clipboard
' defaults and rebuilds the grid's right-click menus. OnShowGridMenu is the hub: depending on
' AllowChanges, the menu type and the selected cells, it strips built-in items and inserts column,
' copy, filter, export and table commands. Those commands are fields built once per view and read
' from shared helpers. DataTable() digs the underlying table out of the grid's ItemsSource, and
' the copy helpers read from it. The search panel toggle goes through the ShowSearchControl
' property, so the menu and the property stay in sync.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports DevExpress.Xpf.Bars
Imports DevExpress.Xpf.Grid
Imports System.Collections.ObjectModel
Imports System.Windows.Media
Imports ValmeZo
Imports Sydadex.Sql

Namespace Controls
Public Class SydadexTableView
    Inherits DevExpress.Xpf.Grid.TableView

    ''' <summary>
    ''' The registered name is ShowSearchControl, which matches the CLR property, so bindings and
    ''' XAML must use that name rather than the field's. A change runs OnShowSearchControlChanged.
    ''' </summary>
    Public Shared ReadOnly ShowSearchPanelProperty As DependencyProperty = DependencyProperty.Register("ShowSearchControl", GetType(Boolean), GetType(SydadexTableView), New FrameworkPropertyMetadata(AddressOf OnShowSearchControlChanged))
    ''' <summary>
    ''' Has no change callback; OnShowGridMenu reads it each time a menu opens, so changing it
    ''' affects only the next menu.
    ''' </summary>
    Public Shared ReadOnly ShowDeveloperOptionsProperty As DependencyProperty = DependencyProperty.Register("ShowDeveloperOptions", GetType(Boolean), GetType(SydadexTableView), New FrameworkPropertyMetadata())
    ''' <summary>
    ''' A change runs OnAlternateRowsChanged, which replaces AlternateRowBackground, so any value
    ''' set there directly is overwritten on the next toggle.
    ''' </summary>
    Public Shared ReadOnly AlternateRowsProperty As DependencyProperty = DependencyProperty.Register("AlternateRows", GetType(Boolean), GetType(SydadexTableView), New FrameworkPropertyMetadata(AddressOf OnAlternateRowsChanged))
    ' La propiedad AllowChanges anula la posibilidad de cambiar propiedades de la cuadrícula en cuanto a su aspecto o anchura de columnas o a su estructura
    ' Pero sí admite que se realicen cambios como filtrar, ordenar y se mantiene la posibilidad para el usuario de ver los datos, siempre que no se puedan modificar
    Public Shared ReadOnly AllowChangesProperty As DependencyProperty = DependencyProperty.Register("AllowChanges", GetType(Boolean), GetType(SydadexTableView), New FrameworkPropertyMetadata(True))

    Shared Sub New()
        ' Overriding metadata changes only this subclass's defaults: editing is off, and the group
        ' panel and search close button are hidden unless a consumer sets them again.
        DevExpress.Xpf.Grid.DataViewBase.AllowEditingProperty.OverrideMetadata(GetType(SydadexTableView), New FrameworkPropertyMetadata(False))
        DevExpress.Xpf.Grid.TableView.AllowGroupSummaryCascadeUpdateProperty.OverrideMetadata(GetType(SydadexTableView), New FrameworkPropertyMetadata(True))
        DevExpress.Xpf.Grid.TableView.AllowConditionalFormattingMenuProperty.OverrideMetadata(GetType(SydadexTableView), New FrameworkPropertyMetadata(True))
        DevExpress.Xpf.Grid.TableView.AllowFixedColumnMenuProperty.OverrideMetadata(GetType(SydadexTableView), New FrameworkPropertyMetadata(True))
        DevExpress.Xpf.Grid.DataViewBase.AutoScrollOnSortingProperty.OverrideMetadata(GetType(SydadexTableView), New FrameworkPropertyMetadata(False))

        DevExpress.Xpf.Grid.GridViewBase.ShowGroupPanelProperty.OverrideMetadata(GetType(SydadexTableView), New FrameworkPropertyMetadata(False))
        DevExpress.Xpf.Grid.DataViewBase.ShowSearchPanelFindButtonProperty.OverrideMetadata(GetType(SydadexTableView), New FrameworkPropertyMetadata(True))
        DevExpress.Xpf.Grid.DataViewBase.ShowSearchPanelCloseButtonProperty.OverrideMetadata(GetType(SydadexTableView), New FrameworkPropertyMetadata(False))
        DevExpress.Xpf.Grid.TableView.VerticalScrollbarVisibilityProperty.OverrideMetadata(GetType(SydadexTableView), New FrameworkPropertyMetadata(ScrollBarVisibility.Auto))
        ' El aspecto de los filtros
        DevExpress.Xpf.Grid.DataViewBase.ColumnFilterPopupModeProperty.OverrideMetadata(GetType(SydadexTableView), New FrameworkPropertyMetadata(ColumnFilterPopupMode.List))
        DevExpress.Xpf.Grid.DataViewBase.ClipboardModeProperty.OverrideMetadata(GetType(SydadexTableView), New FrameworkPropertyMetadata(ClipboardMode.Formatted))
    End Sub

#Region "Propiedades"
    ''' <summary>
    ''' Si es True, muestra el panel de búsqueda, de lo contrario lo oculta
    ''' </summary>
    Public Property ShowSearchControl As Boolean
        Get
            Return GetValue(ShowSearchPanelProperty)
        End Get
        Set(value As Boolean)
            SetValue(ShowSearchPanelProperty, value)
        End Set
    End Property
    Private Shared Sub OnShowSearchControlChanged(ctv As SydadexTableView, e As DependencyPropertyChangedEventArgs)
        ' Before the view is attached to a grid there are no commands to run. The property value
        ' is still stored, but the panel does not follow it until the property changes again.
        If ctv.DataControl Is Nothing Then Exit Sub
        If ctv.ShowSearchControl Then
            ' The panel is opened through the grid's own commands rather than a property, so it
            ' stays consistent with the grid's internal search state.
            ctv.Commands.ShowSearchPanel.Execute(False)
        Else
            ctv.Commands.HideSearchPanel.Execute(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Si es True añade opciones avanzadas
    ''' </summary>
    Public Property ShowDeveloperOptions As Boolean
        Get
            Return GetValue(ShowDeveloperOptionsProperty)
        End Get
        Set(value As Boolean)
            SetValue(ShowDeveloperOptionsProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Si es True, hace que las filas consecutivas tengan un color distinto
    ''' </summary>
    Public Property AlternateRows As Boolean
        Get
            Return GetValue(AlternateRowsProperty)
        End Get
        Set(value As Boolean)
            SetValue(AlternateRowsProperty, value)
        End Set
    End Property
    Private Shared Sub OnAlternateRowsChanged(ctv As SydadexTableView, e As DependencyPropertyChangedEventArgs)
        If ctv.AlternateRows Then
            ' Turning the option on always installs a fresh LightGray brush; turning it off clears
            ' the brush, so no alternate colour is painted.
            ctv.AlternateRowBackground = New SolidColorBrush(Colors.LightGray)
        Else
            ctv.AlternateRowBackground = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Si es True, la cuadrícula permite hacer cambios más allá del filtrado y la ordenación
    ''' </summary>
    Public Property AllowChanges As Boolean
        Get
            Return GetValue(AllowChangesProperty)
        End Get
        Set(value As Boolean)
            SetValue(AllowChangesProperty, value)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Cambia el valor de la propiedad ShowSearchControl
    ''' </summary>
    Private Sub MostrarOcultarSearchPanel()
        ' Only the property is flipped; OnShowSearchControlChanged then performs the actual show
        ' or hide.
        ShowSearchControl = Not ShowSearchControl
    End Sub

    Private Sub HideColumn(column As GridColumn)
        If column Is Nothing Then Exit Sub
        column.Visible = False
    End Sub

#Region "Menú contextual"

    ''' <summary>
    ''' Replaces the grid's built-in search item command in ResetSearchCommand, so the menu toggles
    ''' ShowSearchControl instead of bypassing it.
    ''' </summary>
    Private ReadOnly SearchPanelCommand As New Comando(AddressOf MostrarOcultarSearchPanel)
    ''' <summary>
    ''' The can-execute check keeps at least one column visible: with a single visible column the
    ''' Hide item is disabled.
    ''' </summary>
    Private ReadOnly HideColumnCommand As New Comando(Common.Language.Literals.Hide, AddressOf HideColumn, Function(column As GridColumn) VisibleColumns.Count > 1)
    Protected ReadOnly ColumnChooserCommand As New Comando(AddressOf ShowColumnChooser)

    Private ReadOnly CopyCommand As New Comando(AddressOf CopySelection)
    ''' <summary>
    ''' Public and settable, unlike the other commands, so a consumer can replace the command shown
    ''' in the Table submenu.
    ''' </summary>
    Public Property CopyResultCommand As Comando = New Comando(Common.Language.Literals.CopyResult, AddressOf CopyResult)
    Private ReadOnly CopyCreateTableCommand As New Comando(Common.Language.Literals.CopySuggestedCreateTable, AddressOf CopyCreateTable)
    Private ReadOnly CopyColumnsCommand As New Comando(Common.Language.Literals.CopyFieldList, Sub() CopyColumns(vbCrLf))
    Private ReadOnly CopyColumnsSeparatelyCommand As New Comando(Common.Language.Literals.CopyCommaSeparatedFieldList, Sub() CopyColumns("," & vbCrLf))
    Private ReadOnly ResultStatisticsCommand As New Comando(Common.Language.Literals.StatisticsOfTheResult, AddressOf ResultStatistics)

    ''' <summary>
    ''' Each export command pairs a FileExtensions value with the name of a grid export method
    ''' handed to Export; print and XPS call the grid directly instead.
    ''' </summary>
    Private ReadOnly PrintCommand As New Comando(Common.Language.Literals.Print, Sub() Grid.Print()) With {.Icono = DXFunctions.CargarImagenDevExpress("print", "Print_16x16.png")}
    Private ReadOnly ExportPDFCommand As New Comando("PDF", Sub() Export(FileExtensions.PDF, "ExportToPdf")) With {.Icono = DXFunctions.CargarImagenDevExpress("export", "ExportToPDF_16x16.png")}
    Private ReadOnly ExportRTFCommand As New Comando("RTF", Sub() Export(FileExtensions.RTF, "ExportToRtf")) With {.Icono = DXFunctions.CargarImagenDevExpress("export", "ExportToRTF_16x16.png")}
    Private ReadOnly ExportCSVCommand As New Comando("CSV", Sub() Export(FileExtensions.CSV, "ExportToCsv")) With {.Icono = DXFunctions.CargarImagenDevExpress("export", "ExportToCSV_16x16.png")}
    Private ReadOnly ExportHTMLCommand As New Comando("HTML", Sub() Export(FileExtensions.HTML, "ExportToHtml")) With {.Icono = DXFunctions.CargarImagenDevExpress("export", "ExportToHTML_16x16.png")}
    Private ReadOnly ExportXLSXCommand As New Comando("Excel", Sub() Export(FileExtensions.XLSX, "ExportToXlsx")) With {.Icono = DXFunctions.CargarImagenDevExpress("export", "ExportToXLSX_16x16.png")}
    Private ReadOnly ExportXPSCommand As New Comando("XPS", Sub() Grid.ExportXPS()) With {.Icono = DXFunctions.CargarImagenDevExpress("export", "ExportToXPS_16x16.png")}

    Protected Overridable Sub OnShowGridMenu(sender As Object, e As GridMenuEventArgs) Handles MyBase.ShowGridMenu
        ' Only column-header menus with AllowChanges reach the inner block: there the search item
        ' is rewired and the grid's own column chooser link is removed, since
        ' AddSingleColumnCommands inserts its own.
        If Not e.MenuType.HasValue OrElse e.MenuType = GridMenuType.Column Then
            If (AllowChanges AndAlso (e.MenuType = GridMenuType.Column)) Then
                ResetSearchCommand(e)
                e.Customizations.Add(New RemoveBarItemLinkAction() With {
                    .ItemLinkName = "ItemColumnChooser"
                })
            End If
        End If

        If Not AllowChanges Then
            ' When changes are not allowed, every item whose command is not a Comando is removed,
            ' which keeps this class's own commands and drops the grid's built-in customising
            ' ones. Separators are skipped.
            Dim l As List(Of BarItem) = CType(e.MenuInfo.Menu, PopupMenu).Items.Where(Function(item) (TypeOf item Is BarItem) AndAlso (TryCast(CType(item, BarItem).Command, Comando) Is Nothing)).Select(Function(item) CType(item, BarItem)).ToList()
            For Each barItem As DevExpress.Xpf.Bars.BarItem In l
                If Not (TypeOf barItem Is BarItemSeparator) Then
                    e.Customizations.Add(New RemoveBarItemLinkAction() With {
                        .ItemLinkName = barItem.Name})
                End If
            Next
        End If

        ' Header and other non-cell menus with a column get the single-column items; cell menus
        ' are handled below from the selection.
        If (Not (e.MenuInfo.Column Is Nothing)) AndAlso (Not (e.MenuType = GridMenuType.RowCell)) Then
            AddSingleColumnCommands(e, e.MenuInfo.Column)
        End If

        If (e.MenuType = GridMenuType.RowCell) Then
            ' The selection decides the menu: exactly one column gives the single-column items,
            ' while zero or several give the multi-column hide plus the copy-as submenu.
            Dim ColumnasSeleccionadas = GetSelectedColumns(e.MenuInfo)
            If ColumnasSeleccionadas.Count = 1 Then
                AddSingleColumnCommands(e, ColumnasSeleccionadas.Single)
            Else
                AddMultipleColumnsCommands(ColumnasSeleccionadas, e.MenuInfo.Menu)
            End If
        End If

        ' Developer items are inserted last and always at the top, so they appear above the column
        ' items added earlier.
        If ShowDeveloperOptions Then AddDeveloperCommands(e)
    End Sub

    Protected Function GetSelectedColumns() As IEnumerable(Of GridColumn)
        ' Cells without a column are dropped, and the rest are ordered by on-screen position and
        ' de-duplicated. For example, cells in columns C (index 2), A (0) and C again give [A, C].
        Dim columnas = GetSelectedCells() _
                       .Where(Function(cell) Not cell.Column Is Nothing) _
                       .OrderBy(Function(cell) cell.Column?.VisibleIndex) _
                       .Select(Function(cell) cell.Column) _
                       .Distinct().ToList()

        Return columnas
    End Function

    Protected Function GetSelectedColumns(menuInfo As GridMenuInfo) As IEnumerable(Of GridColumn)
        Dim selectedColumns As IEnumerable(Of GridColumn) = GetSelectedColumns()
        ' If the right-clicked column is not part of the selection, the menu acts on that column
        ' alone rather than on an unrelated selection.
        If (TypeOf menuInfo.Column Is GridColumn) AndAlso Not selectedColumns.Contains(menuInfo.Column) Then
            selectedColumns = {TryCast(menuInfo.Column, GridColumn)}.ToList()
        End If

        Return selectedColumns
    End Function

    Private Sub ResetSearchCommand(e As GridMenuEventArgs)
        ' Single requires exactly one item named SearchPanel in the menu and throws if there is
        ' none or more than one.
        e.Items.Where(Function(it) it.BarItemName.Equals("SearchPanel")).Single().Command = SearchPanelCommand
    End Sub

    Protected Overridable Sub AddSingleColumnCommands(e As GridMenuEventArgs, ByVal col As ColumnBase)
        If AllowChanges Then
            ' Each item is inserted at position 0, so the last insert ends up first. The final
            ' order is: column selector, hide, column chooser, separator, then the grid's original
            ' items.
            Dim models As Collection(Of IBarItem) = CType(e.MenuInfo.Menu, PopupMenu).Items
            models.Insert(0, New BarItemSeparator())
            models.Insert(0, NewColumnChooserBarItem())
            models.Insert(0, NewHideColumnBarItem(e, col))
            models.Insert(0, NewColumnSelectorBarItem())
        End If
    End Sub

    Protected Overridable Sub AddMultipleColumnsCommands(ByVal columns As List(Of GridColumn), ByVal menu As DataControlPopupMenu)
        If AllowChanges Then
            ' Hide is inserted first and the chooser second, so the chooser ends above Hide. The
            ' copy items are appended at the end whether or not changes are allowed.
            Dim hideSelectedItem As BarItem = NewHideMultipleColumnsBarItem(columns)
            CType(menu, PopupMenu).Items.Insert(0, hideSelectedItem)
            Dim columnChooser As BarItem = NewColumnChooserBarItem()
            CType(menu, PopupMenu).Items.Insert(0, columnChooser)
        End If
        CType(menu, PopupMenu).Items.Add(New BarItemSeparator())
        Dim subMenu As BarButtonItem
        subMenu = New BarButtonItem
        subMenu.Content = Common.Language.Literals.CopyAsTable
        subMenu.Command = CopyCommand
        ' All three copy items share CopyCommand; the CommandParameter chooses the clipboard
        ' format that CopySelection receives.
        subMenu.CommandParameter = CopyTypes.Html
        CType(menu, PopupMenu).Items.Add(subMenu)
        subMenu = New BarButtonItem
        subMenu.Content = Common.Language.Literals.CopyAsImage
        subMenu.Command = CopyCommand
        subMenu.CommandParameter = CopyTypes.Image
        CType(menu, PopupMenu).Items.Add(subMenu)
        subMenu = New BarButtonItem
        subMenu.Content = Common.Language.Literals.CopyAsText
        subMenu.Command = CopyCommand
        subMenu.CommandParameter = CopyTypes.[Text]
        CType(menu, PopupMenu).Items.Add(subMenu)

    End Sub

    Protected Function NewHideMultipleColumnsBarItem(ByVal columns As List(Of GridColumn)) As BarItem
        ' The caption shows the number of columns. The can-execute check allows hiding only while
        ' more columns are visible than are being hidden; for example, with 5 visible columns,
        ' hiding 5 is disabled and hiding 4 is allowed.
        Return (New BarButtonItem() With {
            .Content = String.Format(Common.Language.Literals.HideParenthesesParameterColumns, columns.Count),
            .Command = New Comando(Sub() columns.ForEach(Sub(c) c.Visible = False), Function() VisibleColumns.Count > columns.Count)
        })
    End Function

    Protected Sub AddDeveloperCommands(e As GridMenuEventArgs)
        If e.MenuType = GridMenuType.Column Then
            ' The command receives the clicked column as its parameter and copies its FieldName,
            ' not its header caption.
            Dim itemCopyName As New BarButtonItem() With {
                .Name = "copiarNombre",
                .Content = Common.Language.Literals.CopyName,
                .Command = New Comando(Sub(c As GridColumn) SystemClipboard.Copy(c.FieldName)),
                .CommandParameter = e.MenuInfo.Column
            }
            CType(e.MenuInfo.Menu, PopupMenu).Items.Insert(0, itemCopyName)

        ElseIf e.MenuType = GridMenuType.RowCell Then
            Dim columna = e.MenuInfo.Column
            ' Reads the raw cell value from the row's DataRowView, so this path expects rows
            ' backed by a DataTable or DataView.
            Dim valor = CType(TryCast(e.MenuInfo, GridCellMenuInfo).Row.Row, DataRowView)(columna.FieldName)
            Dim filterInGridSelect As BarItem = FilterInGridBarItem(Common.Language.Literals._Select, columna, valor, OperatorType.Igual, e.MenuInfo)
            CType(e.MenuInfo.Menu, PopupMenu).Items.Insert(0, filterInGridSelect)
            Dim filterInGridExclude As BarItem = FilterInGridBarItem(Common.Language.Literals.Exclude, columna, valor, OperatorType.Distinto, e.MenuInfo)
            ' Select goes to position 0 and Exclude to 1. The Export and Table submenus are later
            ' inserted at 0 above them.
            CType(e.MenuInfo.Menu, PopupMenu).Items.Insert(1, filterInGridExclude)
        End If

        Dim subMenuExport As New BarSubItem() With {
            .Content = Common.Language.Literals.Export
        }
        ' The name is derived from the submenu's caption, so it changes with the language of the
        ' captions.
        DXFunctions.AssignUniqueName(subMenuExport, subMenuExport.Content)
        subMenuExport.Items.Add(DXFunctions.CrearBarItem(PrintCommand))
        subMenuExport.Items.Add(DXFunctions.CrearBarItem(ExportPDFCommand))
        subMenuExport.Items.Add(DXFunctions.CrearBarItem(ExportXLSXCommand))
        subMenuExport.Items.Add(DXFunctions.CrearBarItem(ExportCSVCommand))
        subMenuExport.Items.Add(DXFunctions.CrearBarItem(ExportRTFCommand))
        subMenuExport.Items.Add(DXFunctions.CrearBarItem(ExportHTMLCommand))
        subMenuExport.Items.Add(DXFunctions.CrearBarItem(ExportXPSCommand))
        CType(e.MenuInfo.Menu, PopupMenu).Items.Insert(0, subMenuExport)

        AddDeveloperTableCommands(e)
    End Sub

    ''' <summary>
    ''' Produces a literal for a filter string. Dates use the invariant culture between # signs,
    ''' strings are wrapped in single quotes with inner quotes doubled (O'Neil becomes 'O''Neil'),
    ''' and anything else uses ToString. A null value would fail at ToString.
    ''' </summary>
    Public Shared Function FormatValueStringForFilter(value As Object) As String
        If TypeOf value Is Date Then
            Dim dt As Date = value
            Return String.Format("#{0}#", dt.ToString(Globalization.CultureInfo.InvariantCulture))
        ElseIf TypeOf value Is String Then
            Return String.Format("'{0}'", value.ToString().Replace("'", "''"))
        Else
            Return value.ToString()
        End If
    End Function

    Protected Function FilterInGridBarItem(displayCaption As String, column As ColumnBase, value As Object, operador As OperatorType, menu As GridMenuInfo) As BarItem
        ' The display text is formatted from the original value before DBNull is mapped, so the
        ' caption keeps the column's own formatting.
        Dim valueDisplay As String = column.FormatValue(value)
        ' A DBNull cell cannot be compared with equals or not-equals, so Igual becomes IsNull and
        ' Distinto becomes IsNotNull.
        If value Is DBNull.Value Then
            If operador = OperatorType.Igual Then operador = OperatorType.IsNull
            If operador = OperatorType.Distinto Then operador = OperatorType.IsNotNull
        End If
        ' The operator's pattern receives the bracketed field name as {0} and the formatted value
        ' as {1}, lower-cased as a whole.
        Dim filtro As String = String.Format(operador.Pattern().ToLower(), String.Format("[{0}]", column.FieldName), FormatValueStringForFilter(value))
        Dim filtrarTambien As String = filtro
        Dim prevFilter As String = menu.DataControl.FilterString
        ' With a previous filter such as [Age] > 3, the combined text becomes ([Age] > 3) And
        ' followed by the new condition. It is used only when Ctrl is held at click time;
        ' otherwise the new condition replaces the filter.
        If Not prevFilter.IsNullOrEmpty Then
            filtrarTambien = $"({prevFilter}) And {filtro}"
        End If

        Dim filterInGridSelect As New BarButtonItem With {
            .Name = $"{operador.ToString()}Valor",
            .Content = $"{displayCaption} {valueDisplay}",
            .Command = New Comando(Sub() menu.DataControl.FilterString = If(Device.IsControlKeyDown, filtrarTambien, filtro))
        }
        Return filterInGridSelect
    End Function

    Protected Sub AddDeveloperTableCommands(ByVal e As GridMenuEventArgs)
        Dim subMenuTable = New BarSubItem() With {.Content = Common.Language.Literals.Table}
        DXFunctions.AssignUniqueName(subMenuTable, subMenuTable.Content)
        subMenuTable.Items.Add(DXFunctions.CrearBarItem(CopyResultCommand))
        subMenuTable.Items.Add(DXFunctions.CrearBarItem(CopyCreateTableCommand))
        subMenuTable.Items.Add(DXFunctions.CrearBarItem(CopyColumnsCommand))
        subMenuTable.Items.Add(DXFunctions.CrearBarItem(CopyColumnsSeparatelyCommand))
        subMenuTable.Items.Add(DXFunctions.CrearBarItem(ResultStatisticsCommand))
        subMenuTable.Items.Add(New BarItemSeparator)
        ' The summations item flips the view's ShowTotalSummary flag each time it is used.
        subMenuTable.Items.Add(NewChangeBooleanPropertyBarItem(Common.Language.Literals.ShowSummations, DXFunctions.CargarImagenDevExpress("data", "Summary_16x16.png"), DevExpress.Xpf.Grid.DataViewBase.ShowTotalSummaryProperty))
        subMenuTable.Items.Add(New BarItemSeparator)
        CType(e.MenuInfo.Menu, PopupMenu).Items.Insert(0, subMenuTable)
    End Sub

    Private Function NewChangeBooleanPropertyBarItem(ByVal commandName As String, ByVal icon As ImageSource, ByVal dp As DependencyProperty)
        ' Works for any Boolean dependency property of this view. GetValue returns Object, so Not
        ' relies on a Boolean value being stored there.
        Return DXFunctions.CrearBarItem(New Comando(commandName, Sub() SetValue(dp, Not GetValue(dp))) With {.Icono = icon})
    End Function

    Protected Function NewHideColumnBarItem(menu As GridMenuEventArgs, col As GridColumn) As BarItem
        Dim columns = GetSelectedColumns(menu.MenuInfo)
        ' When several columns are selected, the single-column Hide is replaced by the
        ' multi-column item, so one click hides the whole selection.
        If columns.Count > 1 Then
            Return NewHideMultipleColumnsBarItem(columns)
        Else
            Dim item As New BarButtonItem
            item.Command = HideColumnCommand
            item.Content = HideColumnCommand.Name
            DXFunctions.AssignUniqueName(item, item.Content)
            ' The column travels as the command parameter, which HideColumn ignores when it is
            ' Nothing.
            item.CommandParameter = col
            Return item
        End If
    End Function

    Protected Function NewColumnChooserBarItem() As BarItem
        Dim item As New BarButtonItem
        item.Command = ColumnChooserCommand
        item.Content = Common.Language.Literals.ShowColumnSelector
        DXFunctions.AssignUniqueName(item, item.Content)
        ' The name is assigned before the count is appended, so it does not change with the number
        ' of hidden columns. For example, with 3 columns in the chooser the caption reads the
        ' selector caption followed by (3).
        If ColumnChooserColumns.Count > 0 Then item.Content = String.Format("{0} ({1})", item.Content, ColumnChooserColumns.Count)
        Return item
    End Function

    Private Function NewColumnSelectorBarItem() As BarSubItem
        Dim subItem As New BarSubItem
        subItem.Content = Common.Language.Literals.Columns
        DXFunctions.AssignUniqueName(subItem, subItem.Content)

        For Each col As GridColumn In Columns
            Dim itemVisibleColumn As New BarCheckItem With {.Content = col.HeaderCaption}
            DXFunctions.AssignUniqueName(itemVisibleColumn, itemVisibleColumn.Content)
            ' Each check item uses its column as DataContext, so the Visible binding mirrors that
            ' column's visibility.
            itemVisibleColumn.DataContext = col
            itemVisibleColumn.SetBinding(BarCheckItem.IsCheckedProperty, New Binding("Visible"))
            subItem.Items.Add(itemVisibleColumn)
        Next
        Return subItem
    End Function
#End Region

#Region "Copiar y exportar"

    Public Function DataTable() As DataTable
        ' Accepts a DataTable directly or a DataView's source table. Any other ItemsSource, or no
        ' grid, gives Nothing.
        If Not Grid?.ItemsSource Is Nothing AndAlso TypeOf Grid.ItemsSource Is DataTable Then
            Return CType(Grid.ItemsSource, DataTable)
        End If
        If Not Grid?.ItemsSource Is Nothing AndAlso TypeOf Grid.ItemsSource Is DataView Then
            Return CType(Grid.ItemsSource, DataView).Table
        End If
        Return Nothing
    End Function

    Private Sub CopyResult()
        Dim data As New DataObject()
        ' Copies the whole underlying table, including rows that are filtered out or hidden in the
        ' grid, in every clipboard format.
        data.SetTable(DataTable(), CopyTypes.All)
        SystemClipboard.Copy(data)
    End Sub

    Private Sub CopyCreateTable()
        SystemClipboard.Copy(CreateTableBuilder.GetCreateTable(DataTable(), "XXXXX".ToIdentifier()))
    End Sub

    Private Sub CopyColumns(separador As String)
        Dim columns = From c As DataColumn In DataTable().Columns Select c.ColumnName.EncorchetaSiToca()
        ' Columns are joined with the separator. For example, columns A and B with the comma
        ' option give A, then a line break, then B. Names pass through EncorchetaSiToca first.
        SystemClipboard.Copy(String.Join(separador, columns).TrimEnd(","c))
    End Sub

    Private Sub ResultStatistics()
        ' Opens a separate window with the statistics panel built from the grid's ItemsSource.
        Paneles.VentanaBase.MostrarVentana(New Paneles.PanelDataTableStatistics(Grid.ItemsSource))
    End Sub

    ''' <summary>
    ''' El portaPapeles del sistema responde con esta seguidilla en vez de lo que contiene el grid. 
    ''' </summary>
    Protected Overrides Function RaiseCopyingToClipboard(e As CopyingToClipboardEventArgsBase) As Boolean
        ' The grid's own copy is replaced by CopySelection with every format, so copying takes the
        ' same path as the copy-as menu items.
        CopySelection(CopyTypes.All)
        Return True
    End Function

    Protected Overridable Sub CopySelection(copyType As CopyTypes)
        Dim data As New DataObject()
        Dim _DataTable As DataTable = DataTable()
        Dim _Columns = GetSelectedColumns()
        Dim _Rows = DataControl.GetSelectedRows()
        ' With no selected cells all columns are copied, and with no selected rows all rows are
        ' copied, so copying from an empty selection copies the whole grid.
        If _Columns.Count = 0 Then _Columns = Columns
        If _Rows.Count = 0 Then _Rows = DataControl.GetAllRows()
        ' Columns with an empty FieldName are skipped because they have no matching DataTable
        ' column to read.
        Dim dataColumns = From col As GridColumn In _Columns Where Not col.FieldName.IsNullOrEmpty Select _DataTable.Columns(col.FieldName)
        data.SetTable(dataColumns, _Rows, copyType)
        SystemClipboard.Copy(data)
    End Sub

    ''' <summary>
    ''' Se dispara cuando se ha comenzado una exportación a un archivo
    ''' </summary>
    Public Event ExportStartedEvent As EventHandler

    ''' <summary>
    ''' Se dispara cuando se ha terminado una exportación a un archivo
    ''' </summary>
    Public Event ExportFinishedEvent As EventHandler

    ''' <summary>
    ''' Exporta la cuadrícula al formato indicado con un método determinado, avisando al comienzo
    ''' y al final.
    ''' </summary>
    ''' <param name="extension"></param>
    ''' <param name="methodName"></param>
    Public Sub Export(extension As FileExtensions, methodName As String)
        ' The two lambdas let the export helper raise ExportStartedEvent and ExportFinishedEvent
        ' on this view; both are raised with Nothing as their event arguments.
        ExtensionesDeGridControl.Export(Grid, extension, methodName, Sub() RaiseEvent ExportStartedEvent(Me, Nothing), Sub() RaiseEvent ExportFinishedEvent(Me, Nothing))
    End Sub

#End Region

End Class

End Namespace
