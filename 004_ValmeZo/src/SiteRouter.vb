' Declares two plain property bags that satisfy interfaces from the imported library: one holds a
' named analysis report and its path, the other the connection details of a server endpoint,
' including its URLs, domain names, user and a minimum supported version string. Neither class has
' logic beyond storing these values.
Imports Sydadex.Sql
Public Class SaveAnalysisReport : Implements ISaveAnalysisReport
    Public Property Path As String Implements ISaveAnalysisReport.Path
    Public Property Name As String Implements ISaveAnalysisReport.Name
    Public Property Report As String Implements ISaveAnalysisReport.Report
End Class
Public Class ServerEndpoints : Implements IServerEndpoint
    Public Property ServerUrl As Uri Implements IServerEndpoint.ServerUrl
    Public Property ConnectionName As String Implements IServerEndpoint.ConnectionName
    Public Property DataUrl As String Implements IServerEndpoint.DataUrl
    Public Property DataWithoutSchematUrl As String Implements IServerEndpoint.DataWithoutSchematUrl
    Public Property SchemaUrl As String Implements IServerEndpoint.SchemaUrl
    Public Property User As AuthenticatedUser Implements IServerEndpoint.User
    Public Property ServerDomainName As String Implements IServerEndpoint.ServerDomainName
    Public Property IisUserDomainName As String Implements IServerEndpoint.IisUserDomainName
    Public Property BellaLinMinimumSupportedVersion As String Implements IServerEndpoint.BellaLinMinimumSupportedVersion
End Class
