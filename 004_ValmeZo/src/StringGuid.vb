' A seed whose hash is a guid string from Maths.CreateGuid(10), replaced on each Change.
Imports Sydadex.Sql

Public Class StringGuid
    Implements ISeed
    Public Property Guid As String
    Public Sub New()
        Me.Change()
    End Sub
    Public Sub Change()
        Me.Guid = Maths.CreateGuid(10)
    End Sub
    Public Function Hash() As String Implements ISeed.Hash
        Return Me.Guid
    End Function
End Class
