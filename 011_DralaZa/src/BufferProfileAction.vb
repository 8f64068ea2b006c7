' Handles one profile. It loads the profile's queue info from the API and reads every listed Excel
' table into updates, keeping those with Publish set. It then shuffles them, trims them to the
' room left in the queue, and runs one BufferStatusUpdateAction each.
Imports ValmeZo
Imports Sydadex.Sql
Imports Newtonsoft.Json
Imports System
Imports System.Collections.Generic
Imports System.Linq

Public Class BufferProfileAction
Inherits EngineAction
	Public Property Buffer As BufferAction
	Public Property Profile As BufferProfile
	Public Sub New (buffer As BufferAction, profile As BufferProfile)
		Me.Buffer = buffer
		Me.Profile = profile
	End Sub
	Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
		If Profile.TableNames Is Nothing Then Throw New NullReferenceException (Language.Literals.AllProfilesMustInformTableNamesToPublish)
		logger.WriteLine (String.Format(Language.Literals.VerifyingProfileColonParameter, Profile.Description))
		Dim serviceUri As Uri = Buffer.GetServiceUri ($"1/profiles/{Profile.Id}.json", logger)
		Dim response As String = serviceUri.DownloadString(0)
		' Info must be set here, before UpdatesQueued is read below.
		Profile.Info = JsonConvert.DeserializeObject (Of BufferProfileInfo) (response)
 		Dim lst = New List (Of BufferStatusUpdate)
		GetTablesAndViews (ExcelOdbcConnection (Buffer.ExcelFile, Nothing))
       	For Each tableName In Profile.TableNames
			logger.WriteLine (String.Format(Language.Literals.ReadingExcelTableColonParameter, tableName))
			Dim dt = Buffer.ExcelFile.ReadExcelTable (tableName, Buffer.Driver)
			' ahora en la list añade, pero solo las que tienen Publish = true
			Dim list = dt.SydadexDeserializeList (Of BufferStatusUpdate) 
			lst.AddRange (list.Where (Function(s) s.Publish))
        Next
		logger.WriteLine (String.Format(Language.Literals.ParameterReadMessages, lst.Count))
		' Shuffling before trimming means a random subset is sent when the queue has too little
		' room.
		lst.Shuffle
		' In test mode nothing is trimmed; every update is passed on, and the update action only
		' logs.
		If Not Buffer.Test Then
			If Profile.UpdatesQueued >= Profile.QueueSize Then
				logger.WriteLine (Language.Literals.QueueFullNoAdditionalMessageWillBeLoaded)
				lst.Clear
			Else
				If Profile.UpdatesQueued + lst.Count > Profile.QueueSize Then
					' Example: QueueSize 20, 15 pending and 8 read gives 5 updates taken.
					Dim intUpdateCount As Integer = Profile.QueueSize - Profile.UpdatesQueued
					lst = lst.Take(intUpdateCount).ToList
					logger.WriteLine (String.Format(Language.Literals.ParameterMessagesWillBeEnqueueToFillTheQueue, intUpdateCount))
				End If
			End If
		End If
        For Each statusUpdate As BufferStatusUpdate In lst
 			jobEngine.Execute (New BufferStatusUpdateAction (Buffer, Profile, statusUpdate))
		Next
	End Sub
End Class
