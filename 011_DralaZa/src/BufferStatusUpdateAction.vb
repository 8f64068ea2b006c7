' Posts one status update to one profile through updates/create as form fields. Any link or photo
' is downloaded first, so an unreachable URL throws before anything is posted. In test mode the
' form is built but the post is skipped.
Imports ValmeZo
Imports Sydadex.Sql
Imports System
Imports System.Collections.Specialized
Public Class BufferStatusUpdateAction
Inherits EngineAction
	Public Property Buffer As BufferAction
	Public Property Profile As BufferProfile
	Public Property StatusUpdate As BufferStatusUpdate
	Sub New (buffer As BufferAction, profile As BufferProfile, status As BufferStatusUpdate)
		Me.Buffer = buffer
		Me.Profile = profile
		Me.StatusUpdate = status
	End Sub
	Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
		If Me.StatusUpdate.Link IsNot Nothing Then StatusUpdate.Link.DownloadString(0)
		If Me.StatusUpdate.Photo IsNot Nothing Then StatusUpdate.Photo.DownloadBytes(0) ' Forzamos
		Dim post = Buffer.GetServiceUri("1/updates/create.json", logger)
		Dim nvc As New NameValueCollection
		If Me.StatusUpdate.Text IsNot Nothing Then nvc.Add ("text", StatusUpdate.Text)
		nvc.Add ("profile_ids[0]", Profile.Id) 
		If Me.StatusUpdate.Photo IsNot Nothing Then 
			' LinkedIn profiles take the image as media[picture]; other services take it as
			' media[photo].
			If Profile.IsLinkedIn Then
				nvc.Add ("media[picture]", StatusUpdate.Photo.ToString) 
			Else 
				nvc.Add ("media[photo]", StatusUpdate.Photo.ToString) 
			End If
		End If
		If Me.StatusUpdate.Link IsNot Nothing Then nvc.Add ("media[link]", StatusUpdate.Link.ToString)
		' The exit comes after the form is built, so tests still exercise the downloads and field
		' building.
		If Buffer.Test Then logger.WriteLine (Language.Literals.DuringTestsNotPublished) : Exit Sub
 		post.Post (nvc)
		logger.WriteLine (Language.Literals.EnquecuedTheStatusUpdate) 
	End Sub
End Class
