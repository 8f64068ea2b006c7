''' <summary>
''' Does the Excel host's part on the Excel stand-in: starts Excel, opens the workbook given (or a new
''' one), loads the add-in, hands it the application and runs the add-in's command that refreshes the
''' workbook's queries (it connects first: the workbook's own solution, or the welcome dialog).
''' </summary>
Module ExcelHost
    <STAThread>
    Sub Main(ByVal args As String())
        Dim Excel = CreateObject("Excel.Application")
        If args.Length > 0 Then Excel.Workbooks.Open(args(0)) Else Excel.Workbooks.Add()
        Dim AddIn = CreateObject("Sydadex.Desktop.Excel.ThisAddIn")
        AddIn.OnConnection(Excel)
        AddIn.Manager.ActualizarLibro()
        If args.Length > 0 Then Excel.ActiveWorkbook.Save()
    End Sub
End Module
