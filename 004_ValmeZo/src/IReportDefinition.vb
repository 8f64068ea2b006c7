''' <summary>
''' Combines IFileDefinition with a group of IReportDefinition items and adds a SaveUrl.
''' </summary>
Public Interface IReportDefinition
    Inherits IFileDefinition
    Inherits ILocalCollectionGroup(Of ReportDefinition, IReportDefinition)
    Property SaveUrl As Uri
End Interface
