' Holds what is known about a server through IServerAnalysisInfo: its address, versions, domain
' names, endpoint addresses, syntax errors and authenticated user. Every property except
' DeviceGuid is a plain auto-property.
Imports Sydadex.Sql
Public Class SydadexServerAnalysisInfo
  Implements IServerAnalysisInfo
  ''' <summary>
  ''' Shared fixed address, the same for every instance.
  ''' </summary>
  Public Shared ReadOnly DemoServerUri As Uri = New Uri("https://demoserver.example/")

  Public Property ServerAddress As Uri Implements IServerAnalysisInfo.ServerAddress
  Public Property SydadexServerVersion As String Implements IServerAnalysisInfo.SydadexServerVersion
  Public Property Name As String Implements IServerAnalysisInfo.Name

  Public Property ActiveDirectoryRoot As String Implements IServerAnalysisInfo.ActiveDirectoryRoot
  Public Property ServerDomainName As String Implements IServerAnalysisInfo.ServerDomainName
  Public Property IisUserDomainName As String Implements IServerAnalysisInfo.IisUserDomainName
  Public Property CatalogsUrl As Uri Implements IServerAnalysisInfo.CatalogsUrl
  Public Property ReportsUrl As Uri Implements IServerAnalysisInfo.ReportsUrl
  Public Property SaveReportUrl As Uri Implements IServerAnalysisInfo.SaveReportUrl
  Public Property LogsUrl As String Implements IServerAnalysisInfo.LogsUrl
  Public Property InfoUrl As String Implements IServerAnalysisInfo.InfoUrl
  Public Property AccessibleTreeUrl As String Implements IServerAnalysisInfo.AccessibleTreeUrl
  Public Property SintaxErrors As IEnumerable(Of String) Implements IServerAnalysisInfo.SintaxErrors
  Public Property DeviceGuid As String Implements IServerAnalysisInfo.DeviceGuid
    Get
      ' Reads through to Device.DeviceGuid; the setter stores nothing, so an assigned value is
      ' dropped and reads keep returning the device's value.
      Return Device.DeviceGuid
    End Get
    Set(value As String)

    End Set
  End Property

  Property BellaLinMinimumSupportedVersion As String Implements IServerAnalysisInfo.BellaLinMinimumSupportedVersion
  Public Property User As AuthenticatedUser Implements IServerAnalysisInfo.User
End Class
