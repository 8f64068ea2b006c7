' Engine action that refreshes every table of one workbook in turn by passing each table to the
' UpdateTable extension. Nothing happens when the workbook is Nothing.
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core

Imports ValmeZo
Imports ValmeZo.Language
Imports System.Runtime.CompilerServices
Imports Sydadex.Utils

Public Class UpdateWorkBookAction
	Inherits EngineAction

	Public Property WorkBook As Workbook
	Public Sub New(wb As Workbook)
		Me.WorkBook = wb
	End Sub

	Protected Overrides Sub Invoke(jobEngine As EngineContext, logger As SydadexLogger)
		If WorkBook IsNot Nothing Then
			For Each table In WorkBook.ListObjects
				' Tables that aren't Sydadex queries are skipped inside UpdateTable, so only query
				' tables are refreshed.
				table.UpdateTable(jobEngine)
			Next
		End If
	End Sub

	Public Overrides Function ToString() As String
		Return Literals.UpdateTables
	End Function
End Class
