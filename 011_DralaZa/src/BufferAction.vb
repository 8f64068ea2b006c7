' Entry action that publishes status updates, read from an Excel workbook, to Buffer profiles.
' Invoke checks the configuration and calls the profiles endpoint once so a bad token fails before
' any profile runs. It then runs one BufferProfileAction per profile through the engine.
' GetServiceUri builds the API URLs for all the Buffer actions.
Imports ValmeZo
Imports Sydadex.Sql
Imports System
Imports System.IO
Imports System.Collections.Generic
<SDL ("PUBLISH BUFFER")>
<Category ("Web services")>
Public Class BufferAction
Inherits EngineAction
	Public Property Test As Boolean = False
	Public Property AccessToken As String
	Public Property Driver As String = "{Microsoft Excel Driver (*.xls, *.xlsx, *.xlsm, *.xlsb)}"
	Public Property ExcelFile As FileInfo
	Public Property Profiles As IEnumerable(Of BufferProfile)
	Private BufferApiUri As New Uri ("https://api.bufferapp.com")
	Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
		If ExcelFile Is Nothing Then Throw New NullReferenceException (Language.Literals.ItIsNeededInformExcelFile)
		If Profiles Is Nothing Then Throw New NullReferenceException (Language.Literals.ItIsNeededToInformProfilesList)
		logger.WriteLine (Language.Literals.VerifyingAccessToken)
  		' The response is discarded; the call exists only to fail early on a bad token or
  		' unreachable API.
  		GetServiceUri ("1/profiles.json", logger).DownloadString(0)
  		For Each profile As BufferProfile In Profiles
			If profile Is Nothing Then Throw New NullReferenceException (Language.Literals.NullProfileOrBadlyDefined)
			jobEngine.Execute (New BufferProfileAction (Me, profile))
  		Next
	End Sub

	Friend Function GetServiceUri (serviceName As String, logger As SydadexLogger) As Uri 
		' The access token travels in the query string of every request.
		Dim serviceUri As Uri = BufferApiUri.CombineUrl($"{serviceName}?access_token={AccessToken}&pretty=true")
		' The logged URL masks the token with *** so it does not reach the log.
		logger?.WriteLine (BufferApiUri.CombineUrl($"{serviceName}?access_token=***&pretty=true").ToString)
		Return serviceUri
	End Function

End Class
