' Shows a DataTable's statistics in a grid and adds a uniqueness check to the grid's cell context
' menu. Right-clicking a row cell inserts the menu item at the top of the popup, with the grid
' itself as its command parameter. CheckUnique maps each selected statistics row to the source
' column named in its ColumnName field. It runs CheckUniqueCandidates over those columns together.
' A message box then reports whether they are unique candidates and how many distinct combinations
' were found.
Imports System.Data.DataTable
Imports System.Data.DataColumn
Imports System.Data.DataRowView
Imports System.Text
Imports System.Windows
Imports ValmeZo
Imports Sydadex.Sql
Imports DevExpress.Xpf.Bars
Imports DevExpress.Xpf.Grid

Namespace Paneles
Public Class PanelDataTableStatistics
    Inherits DorsaVel.Paneles.PanelBase

    Public Property Statistics As DataTable

    Private ReadOnly SourceDataTable As DataTable

    ''' <summary>
    ''' One command is shared by every menu item that TableView_ShowGridMenu builds, and each of
    ''' them calls CheckUnique with its own grid.
    ''' </summary>
    Private ReadOnly CheckUniqueCommand As New Comando(AddressOf CheckUnique)

    Public Sub New(dt As DataTable)

        MyBase.New(ValmeZo.Language.Literals.Statistics)
        InitializeComponent()
        SourceDataTable = dt
        Statistics = dt.Statistics
        StartSize = New Size(600, 400)
        AcceptIconVisible = False
        Modificado = True
        MostrarBtnCancelar = False
        CerrarSinPreguntar = True
        BtnAceptarSoloCierra = True
        DataContext = New Clon(Me)

    End Sub

    Private Sub CheckUnique(gridControl As GridControl)

        If gridControl IsNot Nothing Then
            ' Each selected item is a statistics row whose ColumnName value looks up the matching
            ' column of SourceDataTable, so the columns follow the order of SelectedItems.
            Dim columns As IEnumerable(Of DataColumn) = gridControl.SelectedItems.Cast(Of Object).
                Select(Function(row) CType(row, DataRowView)).Select(Function(row) New With {row, .col = CType(SourceDataTable.Columns(row!ColumnName), DataColumn)}).
                Select(Function(item) item.col).ToList
            ' With no rows selected the user is told to pick columns and no check runs.
            If columns.IsNullOrEmpty Then
                UserInteraction.Box(ValmeZo.Language.Literals.YouMustSelectColumnsToCheck)
                Exit Sub
            End If
            Dim columnNames = columns.Select(Function(col) col.ColumnName)
            Dim mensaje As New StringBuilder
            mensaje.Append($"{ ValmeZo.Language.Literals.TheseColumnsTogether} ")
            Dim result = CheckUniqueCandidates(SourceDataTable, columns)
            If result.AreUniqueCandidates Then
                mensaje.Append(ValmeZo.Language.Literals.DoUpperCase)
            Else
                mensaje.Append(ValmeZo.Language.Literals.DoNotUpperCase)
            End If
            mensaje.AppendLine($" { ValmeZo.Language.Literals.AreUniqueCandidatesColon}")
            mensaje.AppendLine
            mensaje.AppendLine(String.Join(", ", columnNames))
            mensaje.AppendLine
            mensaje.AppendLine(String.Format(ValmeZo.Language.Literals.ParameterDifferentCombinationsHaveBeenFound, result.DistinctValuesCount))
            UserInteraction.Box(mensaje.ToString)
        End If

    End Sub

    Private Sub TableView_ShowGridMenu(sender As Object, e As GridMenuEventArgs)

        If e.MenuType = GridMenuType.RowCell Then
            Dim CheckUniqueMI As New BarButtonItem
            CheckUniqueMI.Content = ValmeZo.Language.Literals.CheckUniqueness
            CheckUniqueMI.Command = CheckUniqueCommand
            ' Passing the grid lets CheckUnique read the selection at the moment the item is
            ' clicked.
            CheckUniqueMI.CommandParameter = e.MenuInfo.DataControl
            With CType(e.MenuInfo.Menu, PopupMenu)
                .Items.Insert(0, CheckUniqueMI)
            End With

        End If

    End Sub

End Class
End Namespace
