''' <summary>
''' Reports whether the Control, Shift and Alt modifier keys are held.
''' </summary>
Public Interface IKeyboard
    ReadOnly Property Control() As Boolean
    ReadOnly Property Shift() As Boolean
    ReadOnly Property Alt() As Boolean
End Interface
