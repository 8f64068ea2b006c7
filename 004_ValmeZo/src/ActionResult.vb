''' <summary>
''' Plain property bag behind IActionResult for an action's outcome: the SQL sentence, the messages,
''' a payload with its data type, and a result type. ActionResultType defaults to Done and
''' PartialResult to False. Datetime is stamped with the local time when the instance is created,
''' and IsException stays null until it is set.
''' </summary>
Public Class ActionResult
    Implements IActionResult

#Region "Properties"
    Public Property SqlSentence As String Implements IActionResult.SqlSentence
    Public Property InfoMessage As String Implements IActionResult.InfoMessage
    Public Property PartialResult As Boolean = False Implements IActionResult.PartialResult
    Public Property Message As String Implements IActionResult.Message

    Private _Data As Object
    Public Property Data As Object Implements IActionResult.Data
        Get
            Return _Data
        End Get
        Set(value As Object)
            _Data = value
        End Set
    End Property
    Public Property ResultDataType As ActionResultDataType Implements IActionResult.ResultDataType
    Public Property ActionResultType As ActionResultType = ActionResultType.Done Implements IActionResult.ActionResultType
    Public Property Datetime As DateTime = DateTime.Now Implements IActionResult.Datetime

    Public Property IsException As Boolean? Implements IActionResult.IsException

#End Region

End Class
