' Extension methods for filter predicates that do three jobs: turn dragged objects into predicates
' inside a MultiPredicate, build DevExpress popup menus from Comando commands, and change which
' sheets or panels a predicate applies to. The menu builders put together the NewXxxCommand
' factories into BarItem sequences. The commands' lambdas then call the scoping helpers near the
' end, which rewrite SheetsFiltered, PanelsFiltered and PanelFilterMode. Every command captures
' its predicate, sheet or panel in a closure. Its checked state and action therefore read the
' predicate's state when they run, not when the menu was built.
Imports System.Windows
Imports ValmeZo
Imports Sydadex.Sql
Imports DevExpress.Xpf.Bars

Public Module ExtensionesDePredicate

    ''' <summary>
    ''' Handles one dropped object, and the order of the branches matters. A filter object or a
    ''' business item flagged as a filter becomes a predicate directly. Any other business item gets
    ''' a default expression and goes through the properties dialog. A predicate already in this
    ''' collection is only reordered. A predicate from anywhere else has Delete called on it and is
    ''' then re-added as the same instance.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Sub DropItem(
                          multipred As MultiPredicate,
                          item As Object,
                          dropTo As PredicateBase,
                          sheetToApply As ICommonSheet)
        Dim pred As PredicateBase = Nothing

        If TypeOf item Is ObjetoFiltrado Then
            pred = Predicate.CreatePredicate(CType(item, ObjetoFiltrado))

        ElseIf TypeOf item Is ICommonBusinessItem AndAlso CType(item, IBusinessItem).EsFiltro() Then
            pred = Predicate.CreatePredicate(CType(item, ICommonBusinessItem))

        ElseIf TypeOf item Is ICommonBusinessItem Then
            Dim p As Predicate = Predicate.CreatePredicate(item)
            p.AddDefaultExpression()
            ' The parent is set before the dialog opens, so the new predicate already refers to
            ' this collection while it is being edited.
            p.ParentExpression = multipred
            ' The dialog's result replaces the predicate; if it returns Nothing, the check below
            ' adds nothing.
            pred = Reports.PanelPropiedadesFiltro.AbrirNuevoFiltro(p, Nothing)

        ElseIf TypeOf item Is PredicateBase AndAlso
            dropTo IsNot Nothing AndAlso
            multipred.Predicados.Contains(dropTo) AndAlso
            multipred.Predicados.Contains(item) Then

            ' Moves the dragged predicate to the drop target's index. For example, with the item
            ' at index 3 and dropTo at index 1, the item lands at 1 and the entries between shift
            ' down by one. The early return skips AddSheetPredicate, so the sheet scope stays as
            ' it was.
            multipred.Predicados.Move(multipred.Predicados.IndexOf(CType(item, PredicateBase)), multipred.Predicados.IndexOf(dropTo))
            Return

        ElseIf TypeOf item Is PredicateBase Then
            CType(item, PredicateBase).Delete()
            pred = item

        End If

        ' An object of any other type leaves pred as Nothing, so the drop is ignored.
        If Not pred Is Nothing Then
            AddSheetPredicate(multipred, pred, sheetToApply)
        End If
    End Sub

    ''' <summary>
    ''' Entry point for a WPF drop. A multi-drag processes each value in turn with the same target.
    ''' A single drag reads the object from DragDropHelper rather than from the event data.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Sub DropItem(
                          multipred As MultiPredicate,
                          dropTo As PredicateBase,
                          e As DragEventArgs,
                          sheetToApply As ICommonSheet)

        ' For a multi-drag, AllowDrop admits only business items and filter objects, so the
        ' reorder branch above is reachable only from a single drag.
        If Not AllowDrop(multipred, e) Then
            Return
        End If

        If e.IsMultiDrag Then

            For Each item In e.MultiDragValues
                DropItem(multipred, item, dropTo, sheetToApply)
            Next

        Else

            DropItem(multipred, DragDropHelper.DraggingObject, dropTo, sheetToApply)

        End If
    End Sub

    ''' <summary>
    ''' A single drag is always accepted here, and the per-object type checks happen later in
    ''' DropItem.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function AllowDrop(multipred As MultiPredicate, e As DragEventArgs) As Boolean

        If e.IsMultiDrag Then

            ' The count check is needed because All over an empty sequence returns True, which
            ' would accept an empty multi-drag.
            If e.MultiDragValues(Of Object)().Count > 0 Then

                Return e.MultiDragValues(Of Object)().All(
                    Function(item)
                        Return TypeOf item Is ICommonBusinessItem OrElse
                               TypeOf item Is ObjetoFiltrado

                    End Function)

            Else
                Return False
            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Dispatches on the runtime type. MultiPredicate is tested first and does not use the view. A
    ''' PredicateBase that is neither type gets no menu (Nothing).
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function CreatePopupMenu(
                                    pred As PredicateBase,
                                    isReadOnly As Boolean,
                                    sheet As ICommonSheet,
                                    view As DependencyObject) As PopupMenu

        If TypeOf pred Is MultiPredicate Then
            Return CType(pred, MultiPredicate).CreatePopupMenu(isReadOnly, sheet)
        ElseIf TypeOf pred Is Predicate Then
            Return CType(pred, Predicate).CreatePopupMenu(isReadOnly, sheet, view)
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Panel counterpart of the dispatcher above, with the same order and the same Nothing result
    ''' for other types.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function CreatePopupMenu(
                                    pred As PredicateBase,
                                    isReadOnly As Boolean,
                                    panel As ICommonPanel,
                                    view As DependencyObject) As PopupMenu

        If TypeOf pred Is MultiPredicate Then
            Return CType(pred, MultiPredicate).CreatePopupMenu(isReadOnly, panel)
        ElseIf TypeOf pred Is Predicate Then
            Return CType(pred, Predicate).CreatePopupMenu(isReadOnly, panel, view)
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Menu for a single predicate in a sheet context. The applies-to block and its separator
    ''' appear only when the menu is editable and a sheet is given. The common items follow, and
    ''' they get a Nothing report when the sheet is Nothing.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function CreatePopupMenu(
                                    pred As Predicate,
                                    isReadOnly As Boolean,
                                    sheet As ICommonSheet,
                                    view As DependencyObject) As PopupMenu


        Dim items As IEnumerable(Of BarItem) = {}

        If Not isReadOnly AndAlso sheet IsNot Nothing Then

            items = pred.NewAppliesToCommands(sheet).CreateBarItems()
            items = items.Concat({New BarItemSeparator()})
        End If

        items = items.Concat(pred.CommonBarItems(isReadOnly, sheet?.Report, view))

        Return items.CrearPopUpMenu()

    End Function

    ''' <summary>
    ''' Unlike the sheet version, the applies-to block here depends only on isReadOnly and not on
    ''' whether panel is present. The report is reached through panel.Sheet, and either link may be
    ''' Nothing.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function CreatePopupMenu(
                                    pred As Predicate,
                                    isReadOnly As Boolean,
                                    panel As ICommonPanel,
                                    view As DependencyObject) As PopupMenu

        Dim items As IEnumerable(Of BarItem) = {}

        If Not isReadOnly Then

            items = pred.NewAppliesToCommands(panel).CreateBarItems()
            items = items.Concat({New BarItemSeparator()})
        End If

        items = items.Concat(pred.CommonBarItems(isReadOnly, panel?.Sheet?.Report, view))

        Return items.CrearPopUpMenu()

    End Function

    ''' <summary>
    ''' Item order: Properties, Locate in catalog (editable only), Enable, Disable, Delete (editable
    ''' only), then an optional value list. Enable and Disable are always built, and each command's
    ''' own condition decides which one can run.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function CommonBarItems(
                                   pred As Predicate,
                                   isReadOnly As Boolean,
                                   report As ICommonReport,
                                   view As DependencyObject) As IEnumerable(Of BarItem)

        Dim items As IEnumerable(Of BarItem) = {pred.NewPropertiesCommand(report).CrearBarItem()}

        If Not isReadOnly Then
            items = items.Concat({pred.NewLocaliceBussinesItemOnCatalog(view).CrearBarItem()})
        End If

        items = items.Concat({pred.NewEnableCommand().CrearBarItem(True)})
        items = items.Concat({pred.NewDisableCommand().CrearBarItem(True)})

        If Not isReadOnly Then
            items = items.Concat({pred.NewDeleteCommand().CrearBarItem()})
        End If

        ' The value list is offered only for user predicates (not predefined, not indicator) whose
        ' operator is Contains or NotContains.
        If _
            Not pred.EsPredicadoPredefinido AndAlso
            Not pred.EsPredicadoDeIndicador AndAlso
            {OperatorType.Contains, OperatorType.NotContains}.Contains(pred.Operator) Then

            ' The list is materialised so its size can be checked. It is empty when there is no
            ' business item or the item has no list of values.
            Dim lista As List(Of Comando) = pred.NewValueListCommands().ToList()

            ' With more than 25 values, nothing is added, not even the select-all entry. For
            ' example, 30 values give a menu that ends at Delete. The BusinessItem check also
            ' protects AddExpressionCommand, which formats the value through the business item.
            If pred.BusinessItem IsNot Nothing AndAlso lista.Count <= 25 Then

                items = items.Concat(DXFunctions.CreateBarItems({Nothing, pred.AddExpressionCommand(SelectAll.Value)}))
                items = items.Concat(DXFunctions.CreateBarItems(lista))
            End If
        End If

        Return items
    End Function

    ''' <summary>
    ''' Nested-level sheet menu: isFirstLevel False includes the applies-to commands and
    ''' Enable/Disable/Delete.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function CreatePopupMenu(
                                    multipred As MultiPredicate,
                                    IsReadonly As Boolean,
                                    sheet As ICommonSheet) As PopupMenu

        Return multipred.PopupMenuItems(False, IsReadonly, sheet).CrearPopUpMenu()

    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function CreatePopupMenu(
                                    multipred As MultiPredicate,
                                    IsReadonly As Boolean,
                                    panel As ICommonPanel) As PopupMenu

        Return multipred.PopupMenuItems(False, IsReadonly, panel).CrearPopUpMenu()

    End Function

    ''' <summary>
    ''' Top-level sheet menu: isFirstLevel True leaves out the applies-to commands and the
    ''' Enable/Disable/Delete items.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function CreateFirstLevelPopupMenu(
                                               multipred As MultiPredicate,
                                               IsReadonly As Boolean,
                                               currentSheet As ICommonSheet) As PopupMenu

        Return multipred.PopupMenuItems(True, IsReadonly, currentSheet).CrearPopUpMenu()

    End Function

    ''' <summary>
    ''' A read-only menu yields nothing at all, so the popup is built from an empty sequence.
    ''' Otherwise the items come in this order: applies-to commands and a separator (nested level
    ''' only), New filter, Manage filters, This sheet's filters (only with a sheet),
    ''' Enable/Disable/Delete (nested level only), and Clear filters.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Private Iterator Function PopupMenuItems(
                                             multipred As MultiPredicate,
                                             isFirstLevel As Boolean,
                                             IsReadonly As Boolean,
                                             sheet As ICommonSheet) As IEnumerable(Of BarItem)

        If IsReadonly Then
            Return
        End If

        If Not isFirstLevel Then

            For Each c In multipred.NewAppliesToCommands(sheet)
                Yield c.CrearBarItem()
            Next

            Yield New BarItemSeparator()
        End If

        Yield multipred.NewPredicateCommand(sheet).CrearBarItem()
        Yield multipred.NewManagePredicatesCommand(sheet).CrearBarItem()

        If sheet IsNot Nothing Then
            Yield multipred.NewCurrentSheetPredicatesCommand(sheet).CrearBarItem()
        End If

        If Not isFirstLevel Then
            Yield multipred.NewEnableCommand().CrearBarItem(True)
            Yield multipred.NewDisableCommand().CrearBarItem(True)
            Yield multipred.NewDeleteCommand().CrearBarItem()
        End If

        Yield multipred.NewClearPredicatesCommand().CrearBarItem()
    End Function

    ''' <summary>
    ''' Panel variant. Here the applies-to block depends on the panel being present rather than on
    ''' the level. New filter and Manage filters get Nothing as their sheet, and there is no
    ''' per-sheet submenu.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Private Iterator Function PopupMenuItems(
                                             multipred As MultiPredicate,
                                             isFirstLevel As Boolean,
                                             IsReadonly As Boolean,
                                             panel As ICommonPanel) As IEnumerable(Of BarItem)

        If IsReadonly Then
            Return
        End If

        If panel IsNot Nothing Then

            For Each c In multipred.NewAppliesToCommands(panel)
                Yield c.CrearBarItem()
            Next

            Yield New BarItemSeparator()
        End If

        Yield multipred.NewPredicateCommand(Nothing).CrearBarItem()
        Yield multipred.NewManagePredicatesCommand(Nothing).CrearBarItem()

        If Not isFirstLevel Then
            Yield multipred.NewEnableCommand().CrearBarItem(True)
            Yield multipred.NewDisableCommand().CrearBarItem(True)
            Yield multipred.NewDeleteCommand().CrearBarItem()
        End If

        Yield multipred.NewClearPredicatesCommand().CrearBarItem()
    End Function

    ''' <summary>
    ''' The Properties command opens the modify dialog for this predicate and passes the report,
    ''' which can be Nothing, through to it.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function NewPropertiesCommand(pred As PredicateBase, report As ICommonReport) As Comando

        Return New Comando(
                            Language.Literals.Properties,
                            Sub(o) Reports.PanelPropiedadesFiltro.AbrirModificarFiltro(pred, report),
                            Nothing)
    End Function

    ''' <summary>
    ''' The condition given with this command requires both a view and a business item, and the
    ''' action asks the predicate to locate that item in the catalog.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function NewLocaliceBussinesItemOnCatalog(
                                                    pred As Predicate,
                                                    view As DependencyObject) As Comando

        Return New Comando(
                            Language.Literals.LocateInCatalog,
                            Sub(o) pred.LocalizeBusinessItemOnCatalog(view),
                            Function(o) view IsNot Nothing AndAlso pred.BusinessItem IsNot Nothing)

    End Function

    ''' <summary>
    ''' Sheet-scope commands, in order: all sheets, only this sheet, a "filter on" submenu listing
    ''' the report's sheets, and do not filter on this sheet. "Only this sheet" is checked only when
    ''' the predicate is not global and its sheet list is exactly this sheet's Guid.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Iterator Function NewAppliesToCommands(pred As PredicateBase, sheet As ICommonSheet) As IEnumerable(Of Comando)

        ' The factory is declared without a return type, so it returns Object and has to be cast
        ' back to Comando here.
        Yield CType(pred.NewFilterAllSheetsCommand(), Comando)

        Yield New Comando(
                        Language.Literals.FilterOnlyOnThisSheet,
                        Function() pred.SheetFilterMode = SheetFilterMode.NotGlobal AndAlso
                                   pred.SheetsFiltered.Contains(sheet.Guid) AndAlso
                                   pred.SheetsFiltered.Count() = 1,
                        Sub() pred.FilterInSingleSheet(sheet),
                        Nothing)

        ' When the sheet or its report is Nothing, the null-conditional chain yields Nothing, Not
        ' Nothing stays Nothing, and the If treats it as False, so the submenu is omitted.
        If Not sheet?.Report?.CommonSheets.IsNullOrEmpty Then
            Dim c = New Comando(
                            Language.Literals.FilterOn,
                            pred.NewSheetsAppliesToCommands(sheet.Report.CommonSheets))

            ' The grayscale check marks a selection of several specific sheets. For example, with
            ' sheets {A, B} selected and A current, "only this sheet" is unchecked and the submenu
            ' shows this icon.
            If pred.SheetFilterMode = SheetFilterMode.NotGlobal AndAlso pred.SheetsFiltered.Count() > 1 Then
                c.Icono = Recursos.BitmapImage("/Resources/img/16x16/check_grayscale.png")
            End If

            Yield c
        End If

        Yield New Comando(
                        Language.Literals.DoNotFilterOnThisSheet,
                        Sub() pred.ExcludeSheet(sheet),
                        Nothing)
    End Function

    ''' <summary>
    ''' Panel-scope commands: three mode choices, each checked when PanelFilterMode equals its mode
    ''' and each setting that mode directly. A "filter on" submenu is added when the panel's sheet
    ''' has panels.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function NewAppliesToCommands(pred As PredicateBase, panel As ICommonPanel) As IEnumerable(Of Comando)

        Dim AplicableEnTodosElSheet = New Comando _
           (
               Language.Literals.FilterOnAllPanels,
               Function() pred.PanelFilterMode = PanelFilterMode.AllPanels,
               Sub() pred.PanelFilterMode = PanelFilterMode.AllPanels,
               Nothing
           )

        Dim AplicableEnTodosLosPanelesPosteriores = New Comando _
           (
               Language.Literals.FilterOnTheFollowingPanels,
               Function() pred.PanelFilterMode = PanelFilterMode.NextPanels,
               Sub() pred.PanelFilterMode = PanelFilterMode.NextPanels,
               Nothing
           )

        Dim AplicableSoloEnEstePanel = New Comando _
           (
               Language.Literals.FilterOnlyInThisPanel,
               Function() pred.PanelFilterMode = PanelFilterMode.OwnerPanel,
               Sub() pred.PanelFilterMode = PanelFilterMode.OwnerPanel,
               Nothing
           )

        Dim lista As IEnumerable(Of Comando) = {
                                                AplicableEnTodosElSheet,
                                                AplicableEnTodosLosPanelesPosteriores,
                                                AplicableSoloEnEstePanel}

        ' As with sheets, a Nothing Sheet makes the condition Nothing and therefore False, so the
        ' submenu is skipped.
        If Not panel.Sheet?.Panels.IsNullOrEmpty Then
            Dim c = New Comando(
                            Language.Literals.FilterOn,
                            pred.NewPanelsAppliesToCommands(panel))

            ' The gray check shows that a hand-picked set of panels is active, which none of the
            ' three mode items reflects.
            If pred.PanelFilterMode = PanelFilterMode.SpecificPanels Then
                c.Icono = Recursos.BitmapImage("/Resources/img/16x16/check_grayscale.png")
            End If

            lista = lista.Concat({c})
        End If

        Return lista
    End Function

    ''' <summary>
    ''' Builds a submenu with one entry per predicate in the collection. Each entry is checked when
    ''' the sheet is affected by that predicate, and clicking it toggles the sheet through
    ''' ChangeIsApplicableForSheet.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function NewCurrentSheetPredicatesCommand(
                                                     multipred As MultiPredicate,
                                                     sheet As ICommonSheet) As Comando

        Dim predicadosCommands As New List(Of Comando)

        ' Each predicate must be a SydadexExpression for its label, or the cast throws. Each lambda
        ' captures its own loop predicate.
        For Each pred In multipred.Predicados
            predicadosCommands.Add(New Comando(
                                            pred.ToReadableString(),
                                            Function() sheet.IsAffectedBy(pred),
                                            Sub() pred.ChangeIsApplicableForSheet(sheet),
                                            Nothing))
        Next

        Return New Comando(Language.Literals.FiltersOfThisSheet, predicadosCommands)
    End Function

    ''' <summary>
    ''' The item is checked when SheetFilterMode is Global. Its action clears the sheet list through
    ''' SetGlobal.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function NewFilterAllSheetsCommand(pred As PredicateBase)

        Return New Comando _
            (
              Language.Literals.FilterOnAllSheets,
              Function() pred.SheetFilterMode = SheetFilterMode.Global,
              Sub() pred.SetGlobal(),
              Nothing
            )

    End Function

    ''' <summary>
    ''' Select is lazy, so a command is created for each sheet whenever the sequence is enumerated,
    ''' and each is labelled with the sheet's name.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function NewSheetsAppliesToCommands(
                                            pred As PredicateBase,
                                            sheets As IEnumerable(Of ICommonSheet)) As IEnumerable(Of Comando)

        Return sheets _
            .Select(Function(sheet)
                        Return New Comando(
                                    sheet.Name,
                                    Function() sheet.IsAffectedBy(pred),
                                    Sub() pred.ChangeIsApplicableForSheet(sheet),
                                    Nothing)
                    End Function)
    End Function

    ''' <summary>
    ''' One command per panel of the origin panel's sheet. Each is checked when that panel is
    ''' affected relative to the origin, and each toggles through ChangeIsApplicableForPanel.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function NewPanelsAppliesToCommands(
                                            pred As PredicateBase,
                                            originPanel As ICommonPanel) As IEnumerable(Of Comando)

        Return originPanel.Sheet.Panels _
            .Select(Function(panel)
                        Return New Comando(
                                    panel.NameNotNull,
                                    Function() panel.IsAffectedByPanelPredicate(originPanel, pred),
                                    Sub() pred.ChangeIsApplicableForPanel(originPanel, panel),
                                    Nothing)
                    End Function)
    End Function

    ''' <summary>
    ''' The condition lets Enable run only while the predicate is disabled, and Disable below is its
    ''' mirror.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function NewEnableCommand(pred As PredicateBase) As Comando

        Return New Comando(
                            Language.Literals.Enable,
                            Sub() pred.IsEnabled = True,
                            Function() Not pred.IsEnabled)
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function NewDisableCommand(pred As PredicateBase) As Comando

        Return New Comando(
                            Language.Literals.Disable,
                            Sub() pred.IsEnabled = False,
                            Function() pred.IsEnabled)
    End Function

    ''' <summary>
    ''' Delete runs unconditionally on the predicate and carries a fixed icon.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function NewDeleteCommand(pred As PredicateBase) As Comando

        Return New Comando _
                    (
                        Language.Literals.Delete,
                        Sub() pred.Delete(),
                        Nothing
                    ) With {.Icono = Recursos.BitmapImage("/Resources/img/16x16/delete2.png")}
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function NewPredicateCommand(multipred As MultiPredicate, sheet As ICommonSheet) As Comando

        Return New Comando(Language.Literals.NewFilter, Sub() NewPredicate(multipred, sheet), Nothing)
    End Function

    ''' <summary>
    ''' Adds a predicate only when the new-predicate dialog returns one. Unlike AddSheetPredicate,
    ''' it does not restrict the result to the sheet.
    ''' </summary>
    Private Sub NewPredicate(multipred As MultiPredicate, sheet As ICommonSheet)

        Dim pred = Reports.PanelNewPredicate.NewPredicate(multipred.Catalog, sheet)
        If pred IsNot Nothing Then
            multipred.Predicados.AddPredicate(pred)
        End If
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Function NewManagePredicatesCommand(multipred As MultiPredicate, sheet As ICommonSheet) As Comando

        Return New Comando _
            (
              Language.Literals.ManageFilters,
              Sub() Reports.PanelPredicatesManagement.ShowDialog(multipred, sheet),
              Nothing
            )

    End Function

    ''' <summary>
    ''' Clears every predicate in the collection in one step, with no confirmation in this code.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function NewClearPredicatesCommand(multipred As MultiPredicate) As Comando

        Return New Comando _
            (
              Language.Literals.ClearFilters,
              Sub() multipred.Predicados.Clear(),
              Nothing
            )

    End Function

    ''' <summary>
    ''' Builds one entry per known operator. A Nothing slot in the operator list is kept as Nothing,
    ''' so the positions match the source list. Each command receives the predicate, the property
    ''' name "Operator" and the operator's value, and clicking it assigns that value. Because VB
    ''' gives each For Each iteration its own loop variable, each lambda sees its own o.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function NewChangeOperatorCommand(pred As Predicate) As Comando

        Dim comandos As New List(Of Comando)
        For Each o In Reports.PredicateOperators.Operators
            If o Is Nothing Then
                comandos.Add(Nothing)
            Else
                comandos.Add(New Comando(
                                  pred,
                                  "Operator",
                                  o.Value,
                                  o.Display,
                                  Sub() pred.Operator = o.Value))
            End If
        Next

        Return New Comando(Language.Literals.AdvancedFilters, comandos)
    End Function

    ''' <summary>
    ''' The sheet scope is set before the predicate joins the collection. With no sheet, the
    ''' predicate keeps whatever scope it already had.
    ''' </summary>
    Private Sub AddSheetPredicate(
                                  multipredicate As MultiPredicate,
                                  pred As PredicateBase,
                                  sheet As ICommonSheet)

        If Not sheet Is Nothing Then
            pred.FilterInSingleSheet(sheet)
        End If

        multipredicate.Predicados.AddPredicate(pred)
    End Sub

    ''' <summary>
    ''' Yields nothing when there is no business item or no list of values. Otherwise it yields one
    ''' command per value, in the list's order.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Iterator Function NewValueListCommands(pred As Predicate) As IEnumerable(Of Comando)

        Dim bussinesItem As ICommonBusinessItem = pred.BusinessItem

        If bussinesItem Is Nothing Then
            Return
        End If

        Dim array As List(Of Object) = bussinesItem.ListOfValues()

        If array Is Nothing Then
            Return
        End If

        For Each value In array

            Yield pred.AddExpressionCommand(value)

        Next
    End Function


    ''' <summary>
    ''' Requires pred.BusinessItem to be non-null, because the label is formatted through it. The
    ''' item is checked when the value is already among the predicate's expression values.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Private Function AddExpressionCommand(pred As Predicate, value As Object) As Comando

        Return _
            New Comando _
                (
                    pred.BusinessItem.FormatValue(value),
                    Function() pred.Expresiones.Valores.Contains(value),
                    Sub() AddExpression(pred, value),
                    Nothing
                )
    End Function

    ''' <summary>
    ''' SelectAll replaces every expression with that single marker. With a list operator, clicking
    ''' a value that is present removes it and clicking an absent one appends it: {1,2} clicking 2
    ''' gives {1}, and {1,2} clicking 3 gives {1,2,3}. With a non-list operator the value is always
    ''' appended.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Friend Sub AddExpression(pred As Predicate, value As Object)

        If value Is SelectAll.Value Then
            pred.Expresiones.AsignarExpresiones({value})

        ElseIf pred.Operator.EsLista() AndAlso pred.Expresiones.Valores.Contains(value) Then
            ' First finds the match with Object.Equals, so boxed values of equal content match
            ' even when they are different instances.
            pred.Expresiones.Remove(pred.Expresiones.First(Function(exp) Object.Equals(exp.Value, value)))

        Else
            pred.Expresiones.AddNewExpression(value)
        End If

    End Sub

    ''' <summary>
    ''' A Nothing sheet list is how this module marks a predicate as applying to every sheet.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Friend Sub SetGlobal(pred As PredicateBase)
        pred.SheetsFiltered = Nothing
    End Sub

    ''' <summary>
    ''' A lazy filter over the report's sheets. It is re-evaluated each time it is enumerated, using
    ''' the predicate's state at that moment.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Friend Function SelectedSheets(pred As PredicateBase, report As ICommonReport) As IEnumerable(Of ICommonSheet)
        Return report.CommonSheets _
                .Where(Function(sheet) sheet.IsAffectedBy(pred))
    End Function

    <Runtime.CompilerServices.Extension()>
    Friend Function SelectedPanels(pred As PredicateBase, originPanel As ICommonPanel) As IEnumerable(Of ICommonPanel)
        Return originPanel.Sheet.Panels _
                .Where(Function(panel) panel.IsAffectedByPanelPredicate(originPanel, pred))
    End Function

    ''' <summary>
    ''' Replaces any previous scope with a one-element list holding this sheet's Guid.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Friend Sub FilterInSingleSheet(pred As PredicateBase, sheet As ICommonSheet)
        pred.SheetsFiltered = {sheet.Guid}
    End Sub

    ''' <summary>
    ''' The result is the Guids of every currently affected sheet except this one, matched by
    ''' reference. For example, a global predicate over sheets A, B and C, after excluding B, gets
    ''' {A, C}.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Friend Sub ExcludeSheet(pred As PredicateBase, sheet As ICommonSheet)
        pred.SheetsFiltered =
            pred.SelectedSheets(sheet.Report) _
                .Where(Function(s) s IsNot sheet) _
                .Select(Function(s) s.Guid)
    End Sub

    ''' <summary>
    ''' Toggles a sheet. An affected sheet is excluded. If adding the sheet would cover every sheet,
    ''' the predicate becomes global instead of listing them all. For example, with 4 sheets and
    ''' {A,B,C} selected, toggling D gives 3 = 4 - 1, so the predicate goes global. With {A}
    ''' selected, toggling B appends it to give {A,B}.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Friend Sub ChangeIsApplicableForSheet(pred As PredicateBase, sheet As ICommonSheet)

        If sheet.IsAffectedBy(pred) Then
            pred.ExcludeSheet(sheet)

        ElseIf pred.SelectedSheets(sheet.Report).Count() = sheet.Report.CommonSheets.Count - 1 Then
            pred.SetGlobal()

        Else
            pred.SheetsFiltered = pred.SheetsFiltered.Concat({sheet.Guid})
        End If
    End Sub

    ''' <summary>
    ''' The origin panel cannot be toggled, so the user only gets a message. A predicate in any of
    ''' the three preset modes is first turned into an explicit panel list and switched to
    ''' SpecificPanels. A predicate already in that mode just toggles the clicked panel.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Friend Sub ChangeIsApplicableForPanel(pred As PredicateBase, originPanel As ICommonPanel, panel As ICommonPanel)
        If originPanel Is panel Then
            UserInteraction.Box(Language.Literals.FiltersWillAlwaysApplyToThePanelsWhereTheyAreIn)

        ElseIf pred.PanelFilterMode = PanelFilterMode.AllPanels Then

            Dim s = originPanel.Sheet()
            ' Despite the variable name, this takes every panel of the sheet except the clicked
            ' one, matching "all panels minus this one".
            Dim followingPanels As List(Of String) =
                            s.Panels _
                                .Where(Function(p) p IsNot panel) _
                                .Select(Function(p) p.Guid) _
                                .ToList()

            pred.PanelsFiltered = followingPanels
            pred.PanelFilterMode = PanelFilterMode.SpecificPanels

        ElseIf pred.PanelFilterMode = PanelFilterMode.NextPanels Then

            Dim s = originPanel.Sheet()
            ' The panels after the origin, taken by index, with the clicked one then toggled. For
            ' example, with panels P0 to P3, origin P1 and a click on P2, the following panels are
            ' {P2,P3} and the result is {P3}. A click on P0 gives {P2,P3,P0}.
            Dim followingPanels = s.Panels _
                         .Where(Function(p) s.Panels.IndexOf(p) > s.Panels.IndexOf(originPanel)) _
                         .Select(Function(p) p.Guid) _
                         .ToList()

            pred.PanelsFiltered = SwitchIsContainedIn(panel, followingPanels)
            pred.PanelFilterMode = PanelFilterMode.SpecificPanels

        ElseIf pred.PanelFilterMode = PanelFilterMode.OwnerPanel Then
            ' The result holds only the clicked panel's Guid, without the origin panel.
            pred.PanelsFiltered = {panel.Guid}
            pred.PanelFilterMode = PanelFilterMode.SpecificPanels

        Else
            pred.PanelsFiltered = SwitchIsContainedIn(panel, pred.PanelsFiltered)

        End If

    End Sub

    ''' <summary>
    ''' Returns a new list and leaves the input untouched. If the Guid is present, every occurrence
    ''' is removed; otherwise it is appended at the end.
    ''' </summary>
    Public Function SwitchIsContainedIn(panel As ICommonPanel,
                                        panelsGuids As IEnumerable(Of String)) As IEnumerable(Of String)

        If panelsGuids.Contains(panel.Guid) Then
            Return panelsGuids.Where(Function(s) s <> panel.Guid).ToList()

        End If

        Return panelsGuids.Concat({panel.Guid}).ToList()
    End Function
End Module
