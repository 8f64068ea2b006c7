''' <summary>
''' Describes a registered server by name together with its catalogs, reports and accessible paths,
''' typed as concrete definition classes rather than their interfaces.
''' </summary>
Public Interface IRegisteredServerInfo
    Property Name As String
    Property Catalogs As IEnumerable(Of CatalogDefinition)
    Property Reports As IEnumerable(Of ReportDefinition)
    Property AccessiblePaths As IEnumerable(Of AccessiblePath)
End Interface
''' <summary>
''' Plain property holder. Nothing here fills or checks the sequences, so any of them stays Nothing
''' until it is set.
''' </summary>
Public Class RegisteredServerInfo
    Implements IRegisteredServerInfo
    Public Property Name As String Implements IRegisteredServerInfo.Name
    Public Property Catalogs As IEnumerable(Of CatalogDefinition) Implements IRegisteredServerInfo.Catalogs
    Public Property Reports As IEnumerable(Of ReportDefinition) Implements IRegisteredServerInfo.Reports
    Public Property AccessiblePaths As IEnumerable(Of AccessiblePath) Implements IRegisteredServerInfo.AccessiblePaths
End Class
