Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports DorsaVel.Paneles

''' <summary>
''' The commands a join's link offers in the diagram: verify it, show its last verification and
''' show the statement that verifies it.
''' </summary>
Public Module ExtensionesDeJoinBase
    <Extension>
    Public Function NewVerifyCommand(join As JoinBase) As Comando
        Return New Comando(Language.Literals.Verify, Sub(o) join.Verificar())
    End Function

    <Extension>
    Public Function NewShowVerificationErrorsCommand(join As JoinBase) As Comando
        Return New Comando(Language.Literals.ShowVerificationErrors, Sub(o) UserInteraction.Box(join.VerificationResult), Function(o) join.VerificationResult IsNot Nothing)
    End Function

    <Extension>
    Public Function NewShowVerificationSqlCommand(join As JoinBase) As Comando
        Return New Comando(Language.Literals.ShowVerificationStatement, Sub(o) PanelTexto.Show(Language.Literals.ShowVerificationStatement, join.VerificationSql))
    End Function
End Module
