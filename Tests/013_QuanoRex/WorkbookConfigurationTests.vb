Imports Microsoft.Office.Interop.Excel
Imports QuanoRex
Imports Xunit

Public Class WorkbookConfigurationTests

    ''' <summary>
    ''' A workbook with a binding of the older SydadexBindings part: saving its configuration
    ''' carries the binding into the QuanoRexConfiguration part and drops the old part; the
    ''' workbook, saved and opened again, reads the same configuration back.
    ''' </summary>
    <Fact>
    Public Sub Configuration_SavedInTheWorkbook_IsReadBackAfterReopening()
        Dim app As New Microsoft.Office.Interop.Excel.Application
        Dim wb = app.Workbooks.Add()
        Dim map = wb.XmlMaps.Add("<xs:schema xmlns:xs='http://www.w3.org/2001/XMLSchema'/>")
        wb.CustomXMLParts.Add($"<SydadexBindings Datetime='2020-01-01T00:00:00.000'><Binding XmlMapName='{map.Name}' Query='zipped-query'/></SydadexBindings>")

        wb.CargarSydadexBindings()
        wb.ExcelConfiguration.ShowLoadsButton = True
        wb.SaveConfiguration()

        Assert.Equal({"QuanoRexConfiguration"}, wb.CustomXMLParts.Cast(Of Microsoft.Office.Core.CustomXMLPart).Select(Function(p) p.DocumentElement.BaseName))

        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".xml")
        wb.SaveAs(file)
        Dim reopened = app.Workbooks.Open(file)
        Dim config = reopened.ExcelConfiguration

        Assert.True(config.ShowLoadsButton)
        Assert.False(config.ExecuteQueriesAfterLoad)
        Dim query = config.Queries.Single
        Assert.Equal(map.Name, query.XmlMapName)
        Assert.Equal("zipped-query", query.Query)
    End Sub

    ''' <summary>
    ''' Saving the configuration a second time, with a changed setting and the same date stamp
    ''' (the fixed date under testing), keeps the part just saved and drops the older one.
    ''' </summary>
    <Fact>
    Public Sub Configuration_SavedTwice_KeepsTheLastSave()
        Dim app As New Microsoft.Office.Interop.Excel.Application
        Dim wb = app.Workbooks.Add()
        wb.SaveConfiguration()
        wb.ExcelConfiguration.ShowLoadsButton = True
        wb.SaveConfiguration()

        Assert.Single(wb.CustomXMLParts.Cast(Of Microsoft.Office.Core.CustomXMLPart))

        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".xml")
        wb.SaveAs(file)
        Dim reopened = app.Workbooks.Open(file)

        Assert.True(reopened.ExcelConfiguration.ShowLoadsButton)
    End Sub

End Class
