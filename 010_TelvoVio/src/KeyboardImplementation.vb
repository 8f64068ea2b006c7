Imports ValmeZo
Public Class KeyboardImplementation
    Implements IKeyboard

    Private ReadOnly Property Ctrol As Boolean
        Get
            Return My.Computer.Keyboard.CtrlKeyDown
        End Get
    End Property

    Private ReadOnly Property Shift As Boolean
        Get
            Return My.Computer.Keyboard.ShiftKeyDown
        End Get
    End Property

    ReadOnly Property IsCtrolKeyDown As Boolean Implements IKeyboard.IsCtrolKeyDown
        Get
            Return Ctrol And Not Shift
        End Get
    End Property

    ReadOnly Property IsCtrolShiftKeyDown As Boolean Implements IKeyboard.IsCtrolShiftKeyDown
        Get
            Return Ctrol And Shift
        End Get
    End Property

    Private ReadOnly Property IsShiftKeyDown As Boolean Implements IKeyboard.IsShiftKeyDown
        Get
            Return Not Ctrol And Shift
        End Get
    End Property

End Class
