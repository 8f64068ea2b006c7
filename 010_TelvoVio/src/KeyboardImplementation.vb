Imports ValmeZo
Public Class KeyboardImplementation
    Implements IKeyboard

    ''' <summary>
    ''' Reached only through IKeyboard.Control; each read queries the live key state.
    ''' </summary>
    Private ReadOnly Property Ctrol As Boolean Implements IKeyboard.Control
        Get
            Return My.Computer.Keyboard.CtrlKeyDown
        End Get
    End Property

    Private ReadOnly Property Shift As Boolean Implements IKeyboard.Shift
        Get
            Return My.Computer.Keyboard.ShiftKeyDown
        End Get
    End Property

    ''' <summary>
    ''' True for Ctrl held without Shift, so this and IsCtrolShiftKeyDown are never both True.
    ''' </summary>
    ReadOnly Property IsCtrolKeyDown As Boolean
        Get
            Return Ctrol And Not Shift
        End Get
    End Property

    ReadOnly Property IsCtrolShiftKeyDown As Boolean
        Get
            Return Ctrol And Shift
        End Get
    End Property

    Private ReadOnly Property Alt As Boolean Implements IKeyboard.Alt
        Get
            Return My.Computer.Keyboard.AltKeyDown
        End Get
    End Property

    Private ReadOnly Property IsShiftKeyDown As Boolean
        Get
            ' True for Shift held without Ctrl.
            Return Not Ctrol And Shift
        End Get
    End Property

End Class
