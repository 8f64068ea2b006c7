Imports Sydadex.Sql

<SDL("Log message", SerializationModes.Standard)>
Public Class LogMessage

    Implements ILogMessage
    ''' <summary>
    ''' The public setter lets callers replace the constructor's timestamp later.
    ''' </summary>
    Public Property [Date] As Date Implements ILogMessage.[Date]
    Public Property Text As String Implements ILogMessage.Text
    Public Property TextStyle As MessageStyleEnum Implements ILogMessage.TextStyle

    ''' <summary>
    ''' Stamps the message when it is built, then stores text and style as given; text is not
    ''' checked, so Nothing or an empty string passes through.
    ''' </summary>
    Public Sub New(text As String, style As MessageStyleEnum)
        ' Date comes from SessionInformation.UniqueNow, not from Date.Now.
        Me.Date = SessionInformation.UniqueNow
        Me.Text = text
        Me.TextStyle = style
    End Sub

End Class
