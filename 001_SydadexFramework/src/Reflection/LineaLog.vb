' Keeps a tree of timed log lines. Constructing a LineaLog adds it to its parent's ListaLog, or to
' the Log's ListaLog when there is no parent, so creating a line also places it in the tree. Fin
' stamps the end time, adds a child "Fin" line and sets Log.LineaActual back to the parent, so
' lines are meant to be closed innermost first. TodasLasLineas flattens the subtree depth-first,
' and TextoLog renders it with two more asterisks for each level of nesting.
Namespace Reflection
Public Class LineaLog
    Friend ListaLog As New List(Of LineaLog)
    Dim Log As Log
    Friend LineaPadre As LineaLog
    Private ListaPadre As List(Of LineaLog)

    Friend Function TodasLasLineas() As IEnumerable(Of LineaLog)
        Dim rtn As New List(Of LineaLog)
        For Each li As LineaLog In ListaLog
            If li IsNot Nothing Then
                rtn.Add(li)
                rtn.AddRange(li.TodasLasLineas)
            End If
        Next
        Return rtn
    End Function

    Friend Sub New(miLog As Log,
                          miLineaPadre As LineaLog, s As String)
        Me.Log = miLog
        Me.LineaPadre = miLineaPadre
        If Me.LineaPadre IsNot Nothing Then
            ' IdPadre copies an ID the parent already got in its own constructor.
            Me.IdPadre = Me.LineaPadre.ID
            ListaPadre = Me.LineaPadre.ListaLog
        Else
            Me.IdPadre = 0
            ListaPadre = Me.Log.ListaLog
        End If
        ListaPadre.Add(Me)
        ' The ID is the hash code of a new GUID string, so two lines can share an ID.
        Me.ID = System.Guid.NewGuid.ToString.GetHashCode
        Me.HoraInicio = Date.Now
        Me.Texto = s
    End Sub

    Public Property ID As Integer
    Public Property IdPadre As Integer

    Public Property HoraInicio As DateTime
    Public Property HoraFinal As DateTime = Nothing

    Public Function Hora() As DateTime
        ' An unset HoraFinal holds the default DateTime, which marks a line that is not finished.
        If HoraFinal = Nothing Then
            Return HoraInicio
        Else
            Return HoraFinal
        End If
    End Function

    Public Property Texto As String

    Public Function TextoLog() As String
        Dim rtn As New Text.StringBuilder
        rtn.AppendLine(HoraInicio & " - " & Texto)
        For Each li As LineaLog In ListaLog
            ' Each child renders its own subtree first, and every line of it gets "**". A
            ' grandchild therefore ends up with "****".
            Dim sr As New IO.StringReader(li.TextoLog)
            Dim s = sr.ReadLine
            While s IsNot Nothing
                rtn.AppendLine("**" & s)
                s = sr.ReadLine
            End While
        Next
        Return rtn.ToString.Trim
    End Function


    Public Sub Fin()
        HoraFinal = Date.Now
        ' The "Fin" child is added after HoraFinal is set, so its start time is not before this
        ' line's end time.
        Dim l = New LineaLog(Log, Me, "Fin")
        Log.LineaActual = LineaPadre
    End Sub

    Public ReadOnly Property Duracion As Integer
        Get
            If HoraFinal = Nothing Then
                Return 0
            Else
                Return CInt(HoraFinal.Subtract(HoraInicio).TotalMilliseconds)
            End If

        End Get
    End Property

    Public ReadOnly Property Espera As Integer
        Get
            ' The wait is the gap in milliseconds from this line's end (or its start, if
            ' unfinished) to the start of the next sibling. For example, an end at 10:00:00.500
            ' and a next start at 10:00:01.000 gives 500. The last sibling gives 0.
            If Me IsNot ListaPadre.Last Then
                Return CInt(ListaPadre.ElementAt(1 + ListaPadre.IndexOf(Me)).HoraInicio.Subtract(Hora()).TotalMilliseconds)
            Else
                Return 0
            End If
        End Get
    End Property

    Public Property ExtraInfo As String

End Class
End Namespace
