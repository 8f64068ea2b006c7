' Dispatches one parsed instruction by kind. Queries go to ExecuteQueryAction, SqlStm statements
' run through the engine as an ExecuteNonQueryAction, and anything else throws
' NotImplementedException. The shared Execute does this for each instruction, in order.
Imports Sydadex.Sql

''' <summary>
''' Ejecuta una instrucción
''' </summary>
Public Class ExecuteInstructionAction
    Inherits EngineAction

    Friend ReadOnly Instruction As IInstruccion

    Public Sub New(i As IInstruccion)
        Me.Instruction = i
    End Sub

    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)
        Dim inst = Instruction
        ' The query test comes first, so an instruction that is both a query and a SqlStm runs as
        ' a query.
        If TypeOf inst Is IQueryInstruction Then
            ExecuteQueryAction.Execute(inst, jobEngine, Nothing)
        ElseIf TypeOf inst Is SqlStm Then
            jobEngine.Execute(New ExecuteNonQueryAction(inst))
        Else
            Throw New NotImplementedException
        End If
    End Sub

    Public Shared Sub Execute(instructions As IEnumerable(Of IInstruccion), jobEngine As EngineContext)
        For Each i In instructions
            jobEngine.Execute(New ExecuteInstructionAction(i))
        Next
    End Sub

End Class
