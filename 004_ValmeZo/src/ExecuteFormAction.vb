Imports Sydadex.Sql

''' <summary>
''' Ejecuta acciones desde formularios
''' </summary>
<SDL("FORM ACTION")>
<Category("Obsoleto")>
Public Class ExecuteFormAction
    Inherits EngineAction

    Public Property Action As IEnumerable(Of IInstruccion)

    ''' <summary>
    ''' Identifica el control que origina la acción
    ''' </summary>
    Public Property Target As String
    Public Sub New()
    End Sub
    Public Sub New(action As IEnumerable(Of IInstruccion))
        Me.Action = action
    End Sub
    ''' <summary>
    ''' Action must be set. Instructions run in order, each wrapped in ExecuteInstructionAction.
    ''' </summary>
    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        For Each inst In Action
            Call New ExecuteInstructionAction(inst).Execute(engine)
        Next
    End Sub

End Class
