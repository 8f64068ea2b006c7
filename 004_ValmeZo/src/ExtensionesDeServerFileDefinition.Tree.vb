Imports System.Runtime.CompilerServices

Partial Public Module ExtensionesDeServerFileDefinition
    ''' <summary>
    ''' The catalog files of the tree, at every depth.
    ''' </summary>
    <Extension>
    Public Function AllCatalogs(definition As ICatalogDefinition) As IEnumerable(Of ICatalogDefinition)
        Dim result As New List(Of ICatalogDefinition)
        For Each item In definition.Items.EmptyIfNull
            If DirectCast(item, ServerFileDefinition).IsDirectory Then result.AddRange(item.AllCatalogs) Else result.Add(item)
        Next
        Return result
    End Function

    ''' <summary>
    ''' The report files of the tree, at every depth.
    ''' </summary>
    <Extension>
    Public Function AllReports(definition As IReportDefinition) As IEnumerable(Of IReportDefinition)
        Dim result As New List(Of IReportDefinition)
        For Each item In definition.Items.EmptyIfNull
            If DirectCast(item, ServerFileDefinition).IsDirectory Then result.AddRange(item.AllReports) Else result.Add(item)
        Next
        Return result
    End Function
End Module
