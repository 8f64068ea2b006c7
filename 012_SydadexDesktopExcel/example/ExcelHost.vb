Imports System.Windows.Forms
Imports Microsoft.Office.Core
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' Does the Excel host's part on the Excel stand-in: starts Excel, loads the add-in, hands it the
''' application and asks it for its ribbon, opens the workbook given (a name that is no file yet is a
''' new workbook saved there) or a new one, and shows the active sheet under the ribbon's buttons. The
''' workbook given is saved on close.
''' </summary>
Module ExcelHost
    <STAThread>
    Sub Main(ByVal args As String())
        Dim Excel = CreateObject("Excel.Application")
        Dim AddIn = CreateObject("Sydadex.Desktop.Excel.ThisAddIn")
        AddIn.OnConnection(Excel)
        Dim Ventana As New VentanaExcel(Excel, AddIn.CreateRibbonExtensibilityObject())
        If args.Length > 0 AndAlso IO.File.Exists(args(0)) Then Excel.Workbooks.Open(args(0)) Else Excel.Workbooks.Add()
        If args.Length > 0 Then AddHandler Ventana.FormClosed, Sub() Excel.ActiveWorkbook.SaveAs(args(0))
        Application.Run(Ventana)
    End Sub
End Module

''' <summary>
''' Excel's window: the ribbon's buttons, made from the add-in's ribbon XML, above the active sheet in
''' a plain grid. The selected cells are the sheet's selection, and what is typed in a cell is its formula.
''' </summary>
Public Class VentanaExcel
    Inherits Form
    Implements IRibbonUI

    Private ReadOnly Excel As Excel.Application
    Private ReadOnly Ribbon As IRibbonExtensibility
    Private ReadOnly Botones As New List(Of BotonRibbon)
    Private WithEvents Rejilla As New DataGridView With {.Dock = DockStyle.Fill, .VirtualMode = True,
        .AllowUserToAddRows = False, .AllowUserToResizeRows = False}

    ''' <summary>A ribbon button, which is the control handed to its callbacks.</summary>
    Private Class BotonRibbon
        Inherits Button
        Implements IRibbonControl

        Public ReadOnly Property Id As String Implements IRibbonControl.Id
        Public ReadOnly OnAction, GetEnabled As String

        Public Sub New(ByVal Xml As XElement)
            Id = Xml.@id
            Text = Xml.@label
            OnAction = Xml.@onAction
            GetEnabled = Xml.@getEnabled
            AutoSize = True
        End Sub
    End Class

    Public Sub New(ByVal Excel As Excel.Application, ByVal Ribbon As IRibbonExtensibility)
        Me.Excel = Excel
        Me.Ribbon = Ribbon
        Text = "Excel"
        Size = New Drawing.Size(1240, 860)
        For c = 1 To 26
            Rejilla.Columns.Add(Chr(64 + c), Chr(64 + c))
        Next
        Rejilla.RowCount = 1000
        Controls.Add(Rejilla)
        For f = 0 To Rejilla.RowCount - 1
            Rejilla.Rows(f).HeaderCell.Value = CStr(f + 1)
        Next

        Dim Xml = XElement.Parse(Ribbon.GetCustomUI("Microsoft.Excel.Workbook"))
        Dim Barra As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        For Each b In Xml.Descendants.Where(Function(x) x.Name.LocalName = "button")
            Dim Boton As New BotonRibbon(b)
            AddHandler Boton.Click, Sub()
                                        CallByName(Ribbon, Boton.OnAction, CallType.Method, Boton)
                                        Rejilla.Invalidate()
                                    End Sub
            Botones.Add(Boton)
            Barra.Controls.Add(Boton)
        Next
        Controls.Add(Barra)
        If Xml.@onLoad IsNot Nothing Then CallByName(Ribbon, Xml.@onLoad, CallType.Method, Me)
        Invalidar()
    End Sub

    ''' <summary>Asks each button's getEnabled again, and shows the sheet anew.</summary>
    Private Sub Invalidar() Implements IRibbonUI.Invalidate
        For Each b In Botones.Where(Function(x) x.GetEnabled IsNot Nothing)
            b.Enabled = CallByName(Ribbon, b.GetEnabled, CallType.Method, b)
        Next
        Rejilla.Invalidate()
    End Sub

    Private Function Celda(ByVal Fila As Integer, ByVal Columna As Integer) As Excel.Range
        Return Excel.ActiveSheet.Cells(Fila + 1, Columna + 1)
    End Function

    Private Sub Rejilla_CellValueNeeded(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs) Handles Rejilla.CellValueNeeded
        If Excel.ActiveSheet IsNot Nothing Then e.Value = Celda(e.RowIndex, e.ColumnIndex).Value
    End Sub

    Private Sub Rejilla_CellValuePushed(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs) Handles Rejilla.CellValuePushed
        Celda(e.RowIndex, e.ColumnIndex).Formula = e.Value
    End Sub

    Private Sub Rejilla_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles Rejilla.CellFormatting
        Dim Color = If(Excel.ActiveSheet Is Nothing, Nothing, Celda(e.RowIndex, e.ColumnIndex).Interior.Color)
        If Color IsNot Nothing Then e.CellStyle.BackColor = Drawing.ColorTranslator.FromOle(Color)
    End Sub

    Private Sub Rejilla_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Rejilla.SelectionChanged
        Dim Celdas = Rejilla.SelectedCells.Cast(Of DataGridViewCell)
        If Excel.ActiveSheet Is Nothing OrElse Not Celdas.Any Then Return
        Excel.ActiveSheet.Range(Celda(Celdas.Min(Function(c) c.RowIndex), Celdas.Min(Function(c) c.ColumnIndex)),
                                Celda(Celdas.Max(Function(c) c.RowIndex), Celdas.Max(Function(c) c.ColumnIndex))).Select()
    End Sub
End Class
