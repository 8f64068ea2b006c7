' Runs a block of code text, given directly or read from a file: Invoke applies the engine's
' replacements, parses the text into instructions, and executes one ExecuteInstructionAction per
' instruction, in order.
Imports Sydadex.Sql

Public Class ExecuteCodeAction
    Inherits EngineAction

    Private ReadOnly Code As String
    Public Sub New(code As String)
        Me.Code = code
    End Sub

    Public Sub New([file] As IO.FileInfo)
        Me.Code = [file].ReadAllText
    End Sub


    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)
        GetActions(jobEngine).Execute(jobEngine)
    End Sub

    Friend Iterator Function GetActions(engine As EngineContext) As IEnumerable(Of EngineAction)
        If Code IsNot Nothing Then
            SydadexSQL = Code.ApplyReplacements(engine)
            ' ToList parses everything up front, so a parse error surfaces before any instruction
            ' is yielded or run.
            For Each instruction In SydadexSQL.Parse(engine).ToList

                Yield New ExecuteInstructionAction(instruction)
            Next
        End If
    End Function

End Class
