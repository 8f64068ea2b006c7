Imports Sydadex.Sql

''' <summary>
''' Extends IJoin with two table aliases, a JoinVerification result, an AvoidVerification switch and
''' Verificar; TieneError and EstaVerificado are get-only.
''' </summary>
Public Interface IJoinVerifiable
    Inherits IJoin
    ReadOnly Property TieneError As Boolean
    ReadOnly Property EstaVerificado As Boolean
    Property TableAlias1 As String
    Property TableAlias2 As String
    Property VerificationResult As JoinVerification
    Property AvoidVerification As Boolean
    Sub Verificar()
End Interface
