' Extends the grid table view so that, once a DataPanel is bound through the Panel dependency
' property, the right-click selection menu gains four commands. Two keep only the clicked value
' and two exclude it, and each pair can act on the current sheet or on the whole report through
' the parent report's predicates. After each layout refresh the view also queues a subscription of
' its row containers to the panel. With no panel bound, the menu keeps only the base commands.
Imports System.Windows
Imports BellaLin.Models
Imports ValmeZo
Imports DevExpress.Xpf.Bars
Imports DevExpress.Xpf.Grid
Imports DevExpress.Xpf.Core
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Reports

Public Class AnalysisTableView
    Inherits TableViewExtendido

    Public Shared ReadOnly PanelProperty As DependencyProperty = DependencyProperty.Register(
        "Panel",
        GetType(DataPanel),
        GetType(AnalysisTableView))

    Public Property Panel As DataPanel
        Get
            Return GetValue(PanelProperty)
        End Get
        Set(value As DataPanel)
            SetValue(PanelProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The base commands are added first, and the indices 2, 3, 6 and 7 below count them, so this
    ''' relies on the base menu supplying at least four items.
    ''' </summary>
    Protected Overrides Sub AgregarComandosSeleccion(c As QueryColumn, value As Object, menu As DataControlPopupMenu)
        MyBase.AgregarComandosSeleccion(c, value, menu)

        If Panel IsNot Nothing Then
            ' The sheet Guid for the sheet-level filters is read through the sheet's first panel,
            ' so the sheet must list at least one panel.
            Dim primerPanel = Panel.Sheet.Paneles.First
            ' The clicked value is formatted the way the menu's column shows it and is used only
            ' in the captions.
            Dim folderName = menu.MenuInfo.Column.FormatValue(value)

            Dim filtrarEnHojaBT As New DevExpress.Xpf.Bars.BarButtonItem()
            filtrarEnHojaBT.Content = String.Format(Common.Language.Literals.SelectParameterInThisSheet, folderName)
            ' The lambda reads Panel when the command runs, not when the menu was built, while c,
            ' value and primerPanel stay fixed from this call.
            filtrarEnHojaBT.Command = New Comando(Sub() Panel.ParentReport.Predicados.FilterColumnInSheet(c, value, OperatorType.Equal, primerPanel.Sheet.Guid))
            menu.Items.Insert(2, filtrarEnHojaBT)

            Dim filtrarEnInformeBT As New DevExpress.Xpf.Bars.BarButtonItem()
            filtrarEnInformeBT.Content = String.Format(Common.Language.Literals.SelectParameterInThisReport, folderName)
            filtrarEnInformeBT.Command = New Comando(Sub() Panel.ParentReport.Predicados.FilterColumn(c, value, OperatorType.Equal))
            menu.Items.Insert(3, filtrarEnInformeBT)

            Dim desfiltrarEnHojaBT As New DevExpress.Xpf.Bars.BarButtonItem()
            desfiltrarEnHojaBT.Content = String.Format(Common.Language.Literals.ExcludeParameterInThisSheet, folderName)
            desfiltrarEnHojaBT.Command = New Comando(Sub() Panel.ParentReport.Predicados.FilterColumnInSheet(c, value, OperatorType.NotEqual, primerPanel.Sheet.Guid))
            ' The exclusion items go at 6 and 7 because the two inserts above have already shifted
            ' the base items down by two.
            menu.Items.Insert(6, desfiltrarEnHojaBT)

            Dim desfiltrarEnInformeBT As New DevExpress.Xpf.Bars.BarButtonItem()
            desfiltrarEnInformeBT.Content = String.Format(Common.Language.Literals.ExcludeParameterInThisReport, folderName)
            desfiltrarEnInformeBT.Command = New Comando(Sub() Panel.ParentReport.Predicados.FilterColumn(c, value, OperatorType.NotEqual))
            menu.Items.Insert(7, desfiltrarEnInformeBT)
        End If
    End Sub

    Protected Overrides Sub RaiseBeforeLayoutRefresh(e As DevExpress.Xpf.Core.CancelRoutedEventArgs)
        MyBase.RaiseBeforeLayoutRefresh(e)

        ' The subscription is queued at Render priority instead of run inline, so it runs after
        ' this refresh call returns; Panel is read at that moment and may be Nothing.
        Dispatcher.BeginInvoke(Sub() RowStateHelper.SubscribeRowsData(Panel, MyBase.RootRowsContainer), Windows.Threading.DispatcherPriority.Render)
    End Sub

End Class
