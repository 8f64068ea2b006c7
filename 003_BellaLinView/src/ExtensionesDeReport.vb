Imports System.Runtime.CompilerServices
Imports BellaLin.Models

''' <summary>
''' What the program asks the user about a report.
''' </summary>
Public Module ExtensionesDeReport

    ''' <summary>
    ''' Asks the values of the parameters that the report's panels use, when some is unset.
    ''' </summary>
    <Extension>
    Public Sub RequestParameters(report As Report)
        If report?.Dashboard Is Nothing Then Exit Sub
        Wpf.Paneles.PanelConfigurarParametros.ShowIfNeeded(report.Dashboard, report.Dashboard.ParametrosQueUsa(report), report.Catalog)
    End Sub

End Module
