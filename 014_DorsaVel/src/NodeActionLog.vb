' Shows an engine action as a tree node with a flash icon and the action's text, and lists the
' actions it called as children. A node built directly is selected unless told otherwise, while
' nested nodes built through ConstructorNodos start unselected.
Imports ValmeZo

Public Class NodeActionLog
    Inherits Nodo
    Private ReadOnly _Action As EngineAction
    Public ReadOnly Property Action As EngineAction
        Get
            Return _Action
        End Get
    End Property

    Public Sub New(ByVal action As EngineAction)
        Me.New(action, True)
    End Sub

    Public Sub New(ByVal action As EngineAction, ByVal isSelected As Boolean)
        MyBase.New()
        Me.MostrarComoPadre = True
        _Action = action
        Me.Icono = Recursos.BitmapImage("/Resources/img/16x16/flash.png")
        Me.Texto = action.ToString
        Me.IsSelected = isSelected
        Me.AutoExpandir = True
        ' The lambda ignores its argument and returns the captured action's CalledActions.
        Me.ObtenedorHijos = Function(n) action.CalledActions
        Me.ConstructorNodos = Function(a) New NodeActionLog(DirectCast(a, EngineAction), False)
    End Sub
End Class
