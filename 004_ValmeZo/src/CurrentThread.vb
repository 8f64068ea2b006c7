' Static helpers that read and set the culture and UI culture of whichever thread calls them, plus
' one culture snapshot taken when the type is first initialised.
Imports System.Globalization
Imports System.Threading
Imports Sydadex.Sql

Public MustInherit Class CurrentThread : Implements iStatic
    Private Sub New()
    End Sub
    ''' <summary>
    ''' This is captured once, from the thread that first touches this class, so later changes made
    ''' through CurrentCulture do not alter it.
    ''' </summary>
    Public Shared ReadOnly Property SystemCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
    Public Shared Property CurrentUICulture As CultureInfo
        Get
            Return Thread.CurrentThread.CurrentUICulture
        End Get
        Set(ByVal value As CultureInfo)
            ' Only the calling thread is affected; other threads keep their own culture.
            Thread.CurrentThread.CurrentUICulture = value
        End Set
    End Property
    Public Shared Property CurrentCulture As CultureInfo
        Get
            Return Thread.CurrentThread.CurrentCulture
        End Get
        Set(ByVal value As CultureInfo)
            Thread.CurrentThread.CurrentCulture = value
        End Set
    End Property
End Class
