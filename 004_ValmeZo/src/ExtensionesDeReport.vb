' Walks the panel, sheet, report and dashboard chain with null checks at each step. It supplies a
' display name for unnamed panels. It also decides whether a sheet or panel falls within a
' predicate's filter scope: sheet scope comes from SheetFilterMode and the listed sheet GUIDs, and
' panel scope from PanelFilterMode, panel order within the sheet, or the listed panel GUIDs.
Imports System.Runtime.CompilerServices
Imports ValmeZo.Language
Imports Sydadex.Sql

Public Module ExtensionesDeReport

    ''' <summary>
    ''' Used only when a panel has neither a name nor a sheet.
    ''' </summary>
    Private Const DefaultPanelName As String = "Panel 1"
    <Extension>
    Public Function Dashboard(panel As ICommonPanel) As ICommonDashboard
        If panel Is Nothing Then
            Return Nothing
        End If
        Dim sheet = panel.Sheet
        If sheet Is Nothing Then
            Return Nothing
        End If
        Return sheet.Dashboard()
    End Function
    <Extension>
    Public Function Dashboard(sheet As ICommonSheet) As ICommonDashboard
        If sheet Is Nothing Then
            Return Nothing
        End If
        Return sheet.Report?.Dashboard

    End Function


    <Extension()>
    Public Function NameNotNull(panel As ICommonPanel) As String
        If Not panel.Name.IsNullOrEmpty Then
            Return panel.Name
        ElseIf panel.Sheet IsNot Nothing Then
            ' The name comes from the panel's one-based position. For example, the third panel
            ' (index 2) formats 3 into PanelParameter, and a panel missing from its sheet's list
            ' gives IndexOf -1, which formats 0.
            Return String.Format(Literals.PanelParameter, panel.Sheet.Panels.IndexOf(panel) + 1)
        Else
            Return DefaultPanelName
        End If
    End Function

    <Extension>
    Public Function SheetNameFromGuid(report As ICommonReport, sheetGuid As String) As String
        If report Is Nothing Then
            Return Nothing
        End If
        Dim sheets = report.CommonSheets
        If sheets Is Nothing Then
            Return Nothing
        End If
        Return sheets.EmptyIfNull.FirstOrDefault(Function(sheet) sheet.Guid = sheetGuid)?.Name
    End Function
    <Extension>
    Public Function IsAffectedBy(sheet As ICommonSheet, p As PredicateBase) As Boolean
        ' AndAlso binds tighter than OrElse, so the sheet is affected under Global mode, or when
        ' its GUID is among the sheets the predicate lists.
        Return p.SheetFilterMode = SheetFilterMode.Global OrElse
            Not p.SheetsFiltered.IsNullOrEmpty AndAlso p.SheetsFiltered.Contains(sheet.Guid)
    End Function

    <Extension>
    Public Function IsAffectedByPanelPredicate(panel As ICommonPanel, panelOwner As ICommonPanel, pred As PredicateBase) As Boolean
        ' Panels on a different sheet from the owner, or an owner without a sheet, are never
        ' affected.
        If panelOwner.Sheet Is Nothing OrElse panelOwner.Sheet IsNot panel.Sheet Then
            Return False
        ElseIf pred.PanelFilterMode = PanelFilterMode.AllPanels OrElse panel Is panelOwner Then
            Return True
        ElseIf pred.PanelFilterMode = PanelFilterMode.NextPanels Then
            ' NextPanels covers the owner and every later panel. With the owner at index 1, a
            ' panel at index 3 is affected and one at index 0 is not.
            Return panelOwner.Sheet.Panels.IndexOf(panelOwner) <= panelOwner.Sheet.Panels.IndexOf(panel)
        ElseIf pred.PanelFilterMode = PanelFilterMode.OwnerPanel Then
            ' This branch is reached only when panel is not the owner, so here it yields False.
            Return panel Is panelOwner
        Else
            ' Any other mode relies on the predicate's explicit list of panel GUIDs.
            Return pred.PanelsFiltered.Contains(panel.Guid)
        End If
    End Function
End Module
