Imports Microsoft.Office.Interop.Excel

''' <summary>
''' The add-in that the Excel host loads: it keeps the host's application, and reads the QuanoRex
''' configuration of each workbook as it is activated; its ribbon's buttons run its jobs.
''' </summary>
Public Class ThisAddIn

    Public Shared Property Excel As Microsoft.Office.Interop.Excel.Application

    Public Sub OnConnection(host As Object)
        Excel = CType(host, Microsoft.Office.Interop.Excel.Application)
        ' The add-in's WPF application, in which its dialogs open.
        Dim addInApplication = QuanoRex.Application.Singleton
        AddHandler Excel.WorkbookActivate, Sub(wb) wb.CargarSydadexBindings()
    End Sub

    ''' <summary>
    ''' Office asks the connected add-in for its ribbon.
    ''' </summary>
    Public Function CreateRibbonExtensibilityObject() As Microsoft.Office.Core.IRibbonExtensibility
        Return New Ribbon()
    End Function

End Class
