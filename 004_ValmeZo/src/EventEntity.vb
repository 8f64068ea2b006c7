Imports Sydadex.Sql

Public Class EventEntity
    Inherits Entity
    Implements IEventEntity

    <PrimaryKey(AutoIncrement:=True)>
    Public Property EventId As Integer Implements IEventEntity.EventId
    Public Property Name As String Implements IEventEntity.Name
    Public Property StartDate As DateTime Implements IEventEntity.StartDate
    Public Property EndDate As Date? Implements IEventEntity.EndDate
    Public Property IsError As Boolean Implements IEventEntity.IsError
    Public Property ErrorMessage As String Implements IEventEntity.ErrorMessage
    Public Property Session As SessionEntity Implements IEventEntity.Session
    Public Property Calendar As CalendarEntity Implements IEventEntity.Calendar
    Public Property EventCode As String Implements IEventEntity.EventCode

    Public Property ParentEventCode As String Implements IEventEntity.ParentEventCode


    Public Property EndDateLimit As Date? Implements IEventEntity.EndDateLimit
        Get
            ' Exposes the stored limit only while EndDate is reported null; once the event has an
            ' end date the getter yields Nothing, although the setter still keeps the value.
            Return If(EndDate.IsNull, _LimitEndDate, Nothing)
        End Get
        Set(value As Date?)
            _LimitEndDate = value
        End Set
    End Property


    Public Sub ReadSubItems() Implements IEventEntity.ReadSubItems
        If Me.EventCode Is Nothing Then
            Me.Items = {}
            Return
        End If
        ' Children come from the owning calendar and are matched on this event's code, with quotes
        ' doubled; Calendar must be set before this call.
        Items = Calendar.Children(Of EventEntity)($"ParentEventCode='{EventCode.Replace("'", "''")}'").ToList
        ' The recursion loads the tree depth-first, and each child with a code runs its own query,
        ' so there is one query per coded event in the tree.
        For Each item In Items
            CType(item, EventEntity).ReadSubItems()
        Next
    End Sub

    Public Property Items As IEnumerable(Of IEventEntity) Implements IEventEntity.Items

    Sub New()

    End Sub

    Public Sub New(action As EngineAction)
        Name = action.Text
        EventCode = action.EventCode
        StartDate = action.StartExecutionDate
        ' A minimum date is treated as no end, so EndDate is left unset.
        If Not action.EndDate.IsMinDate Then EndDate = action.EndDate
        IsError = action.IsError
        ErrorMessage = action.ExceptionThrown?.Message
        ' Called actions become child events recursively; EmptyIfNull turns a null list into no
        ' items.
        Items = action.CalledActions.EmptyIfNull.Select(Function(a) New EventEntity(a)).ToList
    End Sub


    Public Function AllItems() As IEnumerable(Of IEventEntity) Implements IEventEntity.AllItems
        ' The cast in the selector requires every item in the tree to be an EventEntity.
        Return Items.AllRecursive(Function(i As EventEntity) i.Items)
    End Function

    Private _LimitEndDate As Date?

End Class
