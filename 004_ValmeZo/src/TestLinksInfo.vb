' Records one run that tested a set of links: when it started, when it ended and the result
' dictionary. Duration and LinksCount are derived on each read from those three values.
Option Explicit On
Option Strict On
Imports Sydadex.Sql
Public Class TestLinksInfo
       Implements ITestLinksInfo

       Public ReadOnly Property Duration() As Integer Implements ITestLinksInfo.Duration
           Get
               ' Whole seconds from StartDate to EndDate, rounded by CInt to the nearest even
               ' number on a tie: 90.5 s gives 90. The result is negative if EndDate is earlier.
               Return CInt(Me.EndDate.Subtract(Me.StartDate).TotalSeconds)
           End Get
       End Property

       Public ReadOnly Property LinksCount() As Integer Implements ITestLinksInfo.LinksCount
           Get
               ' Requires LinksResult to be set, or reading Count throws.
               Return Me.LinksResult.Count
           End Get
       End Property

       Public Property LinksResult() As Dictionary Implements ITestLinksInfo.LinksResult
       Public Property StartDate() As Date Implements ITestLinksInfo.StartDate
       Public Property EndDate() As Date Implements ITestLinksInfo.EndDate

       Sub New(ByVal startDate As Date, ByVal endDate As Date, ByVal dic As Dictionary)
           Me.StartDate = startDate
           Me.EndDate = endDate
           Me.LinksResult = dic
       End Sub
   End Class
