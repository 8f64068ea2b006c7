' Extends a DevExpress grid table view so that column headers, context menus, double-clicks and
' copying work through each column's view model instead of the grid alone. Ctrl-clicking a header
' selects or clears the cells of a whole column. Dragging a header into the header panel moves the
' matching entry in the view model's column collection. Column menus gain bulk delete, format,
' enable and disable items, which are built by shared factory functions and sized by the number of
' selected columns. Cell menus gain filter items for the grid and, for columns that are not
' measures, for the query. Copying builds a clipboard table from the selected columns' view-model
' columns.
Imports System.Windows
Imports DorsaVel.Controls
Imports DevExpress.Xpf.Grid
Imports DorsaVel.Paneles
Imports ValmeZo.ExtensionesDeDataObject
Imports DevExpress.Xpf.Bars
Imports ValmeZo
Imports Sydadex.Sql
Imports System.Windows.Media.Animation
Imports System.Runtime.CompilerServices
Imports ValmeZo.ExtensionesDeException
Imports System.Windows.Controls
Imports ValmeZo.Language.Literals
Namespace Reports
Public Class TableViewExtendido
    Inherits SydadexTableView

    ''' <summary>
    ''' True only while the Ctrl branch of OnColumnHeaderClick runs, and exposed through
    ''' IsSelecctingColumn.
    ''' </summary>
    Private _IsSelectingColumns As Boolean

    Public ReadOnly Property IsSelecctingColumn() As Boolean
        Get
            Return _IsSelectingColumns
        End Get
    End Property

    ''' <summary>
    ''' A Ctrl-click toggles the clicked column in or out of the selection and never reaches the
    ''' base handler.
    ''' </summary>
    Protected Overrides Sub OnColumnHeaderClick(ByVal column As DevExpress.Xpf.Grid.ColumnBase, ByVal isShift As Boolean, ByVal isCtrl As Boolean)
        If isCtrl Then
            _IsSelectingColumns = True
            ' Snapshot of the columns flagged as selected, taken before this click changes any
            ' cell selection.
            Dim SelectedColumns = (From c In Grid.Columns Where CType(c, SydadexGridColumn).IsSelected).ToList
            If SelectedColumns.Contains(column) Then
                ' Rows 0 through VisibleRowCount - 1 span every visible row of the column; with 10
                ' visible rows that is 0 to 9.
                UnselectCells(0, column, Grid.VisibleRowCount - 1, column)
                SelectedColumns.Remove(column)
            Else
                SelectCells(0, column, Grid.VisibleRowCount - 1, column)
                SelectedColumns.Add(column)
            End If
            ' Sets IsSelected again on every column in the snapshot after the cell selection
            ' changes, so the columns that were already selected keep their flag. The column
            ' removed above is not set back to False here.
            For Each c In SelectedColumns
                CType(c, SydadexGridColumn).IsSelected = True
            Next
            _IsSelectingColumns = False
            Return
        End If
        ' Clicks without Ctrl, including Shift-only clicks, keep the grid's normal header
        ' behaviour.
        MyBase.OnColumnHeaderClick(column, isShift, isCtrl)
    End Sub

    Protected Overrides Sub HandleGroupMoveAction(ByVal source As ColumnBase, ByVal newVisibleIndex As Integer, ByVal moveFrom As HeaderPresenterType, ByVal moveTo As HeaderPresenterType)
        ' The grid performs its own move first, and the column view model is then brought into
        ' line with it.
        MyBase.HandleGroupMoveAction(source, newVisibleIndex, moveFrom, moveTo)
        If moveTo = HeaderPresenterType.Headers AndAlso TypeOf source Is SydadexGridColumn Then
            Dim GridColumn = DirectCast(source, SydadexGridColumn)
            Dim QueryColumnViewModel = GridColumn.ColumnaViewModel
            ' No move is made while the column collection reports that it is already being
            ' changed.
            If Not QueryColumnViewModel.Columns.IsCollectionBeingModified Then
                Dim VisibleIndexAntes = GridColumn.VisibleIndexCalculado
                ' When a column moves right within the header panel, its old slot disappears, so
                ' the target shifts left by one. For example, a column at 2 dropped at 5 ends at
                ' 4. A column dragged in from the group panel gets no shift.
                If newVisibleIndex > VisibleIndexAntes AndAlso moveFrom = HeaderPresenterType.Headers Then
                    newVisibleIndex -= 1
                End If
                If Not newVisibleIndex = VisibleIndexAntes Then
                    ' NuevoIndexVisible turns the visible position into a collection index before
                    ' the view model column is moved.
                    QueryColumnViewModel.Columns.Move(QueryColumnViewModel.Columns.IndexOf(QueryColumnViewModel.Column), QueryColumnViewModel.Columns.NuevoIndexVisible(newVisibleIndex))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the column's own PopUpMenu items into the grid menu. When more than one column is
    ''' selected, the delete, format, enable and disable items are replaced with versions that act
    ''' on every selected column.
    ''' </summary>
    Protected Overrides Sub AddSingleColumnCommands(ByVal e As GridMenuEventArgs, ByVal col As ColumnBase)
        MyBase.AddSingleColumnCommands(e, col)
        Dim DataColumn = TryCast(col, SydadexGridColumn)
        If DataColumn IsNot Nothing AndAlso DataColumn.PopUpMenu.Items.Count > 0 Then
            Dim Menu = e.MenuInfo.Menu
            If AllowChanges Then
                Dim DeletableColumns = GetSelectedColumns(e.MenuInfo).OfType(Of SydadexGridColumn).ToList
                Dim Number As Integer = 0
                For Each Item In DataColumn.PopUpMenu.Items
                    Dim BarItem = DirectCast(Item, BarItem)
                    Dim NewItem = BarItem
                    ' With a single selected column, each item is inserted unchanged.
                    If DeletableColumns.Count > 1 Then
                        If BarItem.Command Is DataColumn.ColumnaViewModel.EliminarColumnaCommand Then
                            NewItem = NewDeleteMultipleColumnsBarItem(DeletableColumns)
                        ElseIf BarItem.Command Is DataColumn.ColumnaViewModel.FormatoCommand Then
                            NewItem = NewFormatMultipleColumnsBarItem(DeletableColumns)
                        ElseIf BarItem.Command Is DataColumn.ColumnaViewModel.ActivarColumnaCommand AndAlso DataColumn.ColumnaViewModel.ActivarColumnaCommand.CanExecute(Nothing) Then
                            NewItem = NewEnableMultipleColumnsBarItem(DeletableColumns)
                        ElseIf BarItem.Command Is DataColumn.ColumnaViewModel.DesactivarColumnaCommand AndAlso DataColumn.ColumnaViewModel.DesactivarColumnaCommand.CanExecute(Nothing) Then
                            NewItem = NewDisableMultipleColumnsBarItem(DeletableColumns)
                        End If
                    End If
                    ' Delete items go just after the column chooser item. If that item is not
                    ' found, IndexOf returns -1 and the item is inserted at 0.
                    If BarItem.Command Is DataColumn.ColumnaViewModel.EliminarColumnaCommand Or BarItem.Command Is DataColumn.ColumnaViewModel.DeleteAllColumnsCommand Then
                        Dim BeforeItem = Menu.Items.FirstOrDefault(Function(it As BarItem) it.Command Is ColumnChooserCommand)
                        Dim index = Menu.Items.IndexOf(BeforeItem)
                        Menu.Items.Insert(index + 1, NewItem)
                    Else
                        ' All other items are stacked at the top in their original order; Number
                        ' counts how many have been placed.
                        Menu.Items.Insert(Number, NewItem)
                        Number += 1
                    End If
                Next
                ' The separator ends the block of copied items at the top.
                Menu.Items.Insert(Number, New BarItemSeparator)
            End If
            ' Cell selection items are added even when AllowChanges is False.
            AddSelectionCommands(DataColumn, e)
        End If
    End Sub

    ''' <summary>
    ''' Delete is inserted before the base class adds its items. Enable or disable, and then format,
    ''' are inserted at 0 after it, so format ends up first.
    ''' </summary>
    Protected Overrides Sub AddMultipleColumnsCommands(ByVal columns As System.Collections.Generic.List(Of DevExpress.Xpf.Grid.GridColumn), ByVal menu As DevExpress.Xpf.Grid.DataControlPopupMenu)
        Dim ColumnList = (From c In columns Where TypeOf c Is SydadexGridColumn Select CType(c, SydadexGridColumn)).ToList
        Dim Item As BarButtonItem
        If AllowChanges Then
            Item = NewDeleteMultipleColumnsBarItem(ColumnList)
            menu.Items.Insert(0, Item)
        End If
        MyBase.AddMultipleColumnsCommands(columns, menu)
        If AllowChanges Then
            ' Enable is offered if any column is disabled; Disable is offered only when every
            ' column is enabled.
            If ColumnList.Any(Function(col) Not col.ColumnaViewModel.IsEnabled) Then
                Item = NewEnableMultipleColumnsBarItem(ColumnList)
            Else
                Item = NewDisableMultipleColumnsBarItem(ColumnList)
            End If
            menu.Items.Insert(0, Item)
            Item = NewFormatMultipleColumnsBarItem(ColumnList)
            menu.Items.Insert(0, Item)
        End If
    End Sub

    ''' <summary>
    ''' The label shows the column count at the moment the item is built. The command runs each
    ''' column's own delete command in turn.
    ''' </summary>
    Protected Function NewDeleteMultipleColumnsBarItem(ByVal sydadexGridColumns As IEnumerable(Of SydadexGridColumn)) As BarItem
        Return New BarButtonItem With {
            .Content = String.Format(DeleteParenthesesParameterColumns, sydadexGridColumns.Count),
            .Command = New Comando(
                Sub()
                    sydadexGridColumns.ForEach(
                    Sub(c)
                        c.ColumnaViewModel.EliminarColumnaCommand.Execute()
                    End Sub)
                End Sub),
                .Glyph = Recursos.BitmapImage("/Resources/img/16x16/delete2.png")
        }
    End Function


    ''' <summary>
    ''' Sets IsEnabled to False on every column passed in.
    ''' </summary>
    Protected Function NewDisableMultipleColumnsBarItem(ByVal sydadexGridColumns As IEnumerable(Of SydadexGridColumn)) As BarItem
        Return New BarButtonItem With {
                .Content = String.Format(DisableParenthesesParameterColumns, sydadexGridColumns.Count),
                .Command = New Comando(Sub()
                                           sydadexGridColumns.ForEach(Sub(c) c.ColumnaViewModel.IsEnabled = False)
                                       End Sub)}
    End Function


    ''' <summary>
    ''' Sets IsEnabled to True on every column passed in.
    ''' </summary>
    Protected Function NewEnableMultipleColumnsBarItem(ByVal sydadexGridColumns As IEnumerable(Of SydadexGridColumn)) As BarItem
        Return New BarButtonItem With {
          .Content = String.Format(EnableParenthesesParameterColumns, sydadexGridColumns.Count),
          .Command = New Comando(Sub()
                                     sydadexGridColumns.ForEach(Sub(c) c.ColumnaViewModel.IsEnabled = True)
                                 End Sub)}
    End Function

    ''' <summary>
    ''' Opens the format panel starting from unformatted text. Only when the window returns True
    ''' does it assign the same chosen format to every column.
    ''' </summary>
    Protected Function NewFormatMultipleColumnsBarItem(ByVal sydadexGridColumns As IEnumerable(Of SydadexGridColumn)) As BarItem
        Return New BarButtonItem With {
            .Content = String.Format(FormatParenthesesParameterColumns, sydadexGridColumns.Count),
               .Command = New Comando(Sub()
                                          Dim p = New PanelSeleccionFormato(New BasicFormat With {.FormatType = BasicFormatTypes.TextWithoutFormat})
                                          If VentanaBase.MostrarVentana(p) Then
                                              For Each q In sydadexGridColumns
                                                  q.ColumnaViewModel.Format = p.Format
                                              Next
                                          End If
                                      End Sub)}
    End Function

    ''' <summary>
    ''' Acts only on row-cell menus and reads the clicked cell's value from the row view through the
    ''' column's AliasInterno.
    ''' </summary>
    Private Sub AddSelectionCommands(ByVal c As SydadexGridColumn, e As GridMenuEventArgs)
        If e.MenuType = GridMenuType.RowCell Then
            Dim Menu = e.MenuInfo.Menu
            Dim Column = c.ColumnaViewModel?.Column
            If Column IsNot Nothing AndAlso Column.IsEnabled Then
                Dim CellValue = CType(TryCast(e.MenuInfo, GridCellMenuInfo).Row.Row, DataRowView).Item(Column.AliasInterno)
                ' Non-measure columns get both query and grid filters; measures get grid-only
                ' filters.
                If Not Column.IsMeasure Then
                    AgregarComandosSeleccion(Column, CellValue, Menu)
                Else
                    Menu.Items.Insert(0, New BarItemSeparator)
                    Menu.Items.Insert(0, FilterInGridBarItem(Exclude, Menu.MenuInfo.Column, CellValue, OperatorType.Different, Menu.MenuInfo))
                    ' The range items need a value, so a null cell offers only Select and Exclude.
                    ' Read from the top, the result is Select, greater-or-equal, less-or-equal,
                    ' Exclude, then the separator.
                    If CellValue IsNot DBNull.Value Then
                        Menu.Items.Insert(0, FilterInGridBarItem(SelectLessThanOrEqualTo, Menu.MenuInfo.Column, CellValue, OperatorType.LessThanOrEquals, Menu.MenuInfo))
                        Menu.Items.Insert(0, FilterInGridBarItem(SelectGreaterThanOrEqualTo, Menu.MenuInfo.Column, CellValue, OperatorType.GreaterThanOrEqual, Menu.MenuInfo))
                    End If
                    Menu.Items.Insert(0, FilterInGridBarItem(_Select, Menu.MenuInfo.Column, CellValue, OperatorType.Equal, Menu.MenuInfo))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Read from the top, the result is grid Select, query Select, grid Exclude, query Exclude,
    ''' then the separator. The two query items are left out for calculated columns.
    ''' </summary>
    Protected Overridable Sub AgregarComandosSeleccion(c As QueryColumn, value As Object, menu As DataControlPopupMenu)
        menu.Items.Insert(0, New BarItemSeparator)
        Dim v = menu.MenuInfo.Column.FormatValue(value)
        ' Query items change the query's predicates, while the FilterInGridBarItem items filter
        ' only the grid. Labels show the value as formatted by the grid column.
        Dim ExcludeInQuery = New BarButtonItem With {.Content = String.Format(ExcludeParameterInThisQuery, v), .Command = New Comando(Sub() c.Query.Predicates.FilterColumn(c, value, OperatorType.Different))}
        Dim SelectThisInQuery = New BarButtonItem With {.Content = String.Format(SelectParameterInThisQuery, v), .Command = New Comando(Sub() c.Query.Predicates.FilterColumn(c, value, OperatorType.Equal))}
        Dim Select_ = FilterInGridBarItem(_Select, menu.MenuInfo.Column, value, OperatorType.Equal, menu.MenuInfo)
        Dim Exclude_ = FilterInGridBarItem(Exclude, menu.MenuInfo.Column, value, OperatorType.Different, menu.MenuInfo)
        If Not c.IsCalculated Then
            menu.Items.Insert(0, ExcludeInQuery)
        End If
        menu.Items.Insert(0, Exclude_)
        If Not c.IsCalculated Then
            menu.Items.Insert(0, SelectThisInQuery)
        End If
        menu.Items.Insert(0, Select_)
    End Sub

    Private Sub OnRowDoubleClick(sender As Object, e As RowDoubleClickEventArgs) Handles MyBase.RowDoubleClick
        ' A click outside a SydadexGridColumn fails the cast; that error and any other is handled
        ' silently.
        Try
            Dim clickedColumn = DirectCast(e.HitInfo.Column, SydadexGridColumn)
            ' The text panel opens only when the column's view model asks for it on a cell
            ' double-click.
            If clickedColumn.ColumnaViewModel.OpenModalWindowOnCellDoubleClick Then
                GetCellElementByRowHandleAndColumn(e.HitInfo.RowHandle, clickedColumn)
                ' Shows the cell's display text, which is its formatted value, in a wrapping panel
                ' with no horizontal scroll bar.
                Dim t = GetRowCellDisplayText(e.HitInfo.RowHandle, clickedColumn.VisibleIndex)
                If t IsNot Nothing Then 'para sacarle warning
                    PanelTexto.Show(t, New PanelTextOptions With {.UseTextWrap = True, .ShowHorizontalScrollBar = False})
                End If
            End If
        Catch ex As Exception
            ex.ExcepcionSilenciosa()
        End Try
    End Sub

    Protected Overrides Sub CopySelection(copyType As CopyTypes)
        ' Every selected column must be a SydadexGridColumn; Cast throws otherwise.
        Dim SelectedColumns = GetSelectedColumns.Cast(Of SydadexGridColumn)
        Dim SelectedRows = DataControl.GetSelectedRows
        Dim data As New DataObject
        ' A column with no view model contributes Nothing to the list of table columns.
        data.SetTable(SelectedColumns.Select(Function(col) col.ColumnaViewModel?.Column), SelectedRows, copyType)
        SystemClipboard.Copy(data)
    End Sub

    Protected Overrides Function CreateEmptyDropTarget() As DevExpress.Xpf.Core.IDropTarget
        ' With Nothing returned, no drop target is created for an empty area of the grid.
        Return Nothing 'funcionalidad de grid está deshabilitada
    End Function

End Class
End Namespace
