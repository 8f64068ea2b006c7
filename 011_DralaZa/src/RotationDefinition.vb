' Decides which backup dates to keep: the latest Daily dates, the latest Weekly Sundays and the
' latest Monthly first-of-month dates. Every other date is purged. With the defaults, only the 10
' most recent dates are kept.
Imports System
Imports System.Linq
Imports System.Collections.Generic
Imports Sydadex.Sql
<SDL ("ROTATION")>
Public Class RotationDefinition

#Region "Sydadex props"
	Public Property Daily As Integer = 10
	Public Property Weekly As Integer = 0
	Public Property Monthly As Integer = 0

#End Region

	Private ReadOnly KeepDayOfWeek As DayOfWeek = DayOfWeek.Sunday
	Private ReadOnly KeepDayNumber As Integer = 1

#Region "Ctor"
	
	Sub New 
	End Sub

	Sub New (days As Integer)
		Daily = days
		Weekly = 0
		Monthly = 0 
	End Sub

#End Region

#Region "Calculate"
	
	Friend Function GetDatesToKeep (allDates As IEnumerable(Of Date)) As IEnumerable(Of Date)

		' Obtenemos las últimas fechas de la lista 
		Dim keepDays = allDates.OrderByDescending(Function (d) d).Take (Me.Daily).ToList
		' Una vez obtenidas las ultimas fechas, obtenemos las de los siguientes semanas, ponemos como día de la semana de referencia sunday
		Dim keepWeeks = (From d In allDates Where d.DayOfWeek = KeepDayOfWeek Select d).OrderByDescending(Function (d) d).Take (Me.Weekly).ToList
		' Example: Monthly 2 keeps the two most recent dates that fall on day 1 and exist in
		' allDates.
		Dim keepMonths = (From d In allDates Where d.Day = KeepDayNumber Select d).OrderByDescending(Function (d) d).Take (Me.Monthly).ToList
		keepDays.AddRange (keepWeeks)
		keepDays.AddRange (keepMonths)

		' Distinct removes dates picked by more than one rule, e.g. a recent Sunday that is also
		' among the daily ones.
		Return (From d In keepDays Distinct Order By d Descending Select d).ToList ()

	End Function

	Friend Function GetDatesToPurge (allDates As IEnumerable(Of Date)) As IEnumerable(Of Date)
		' Except compares exact Date values, so the input dates must carry identical time parts.
		' Example: Daily 3 and Weekly 1 over ten consecutive days keeps the newest three plus the
		' latest Sunday and returns the rest in ascending order.
		Return (From d In allDates.Except(GetDatesToKeep (allDates)) Order By d Select d).ToList
	End Function

#End Region
	
End Class
