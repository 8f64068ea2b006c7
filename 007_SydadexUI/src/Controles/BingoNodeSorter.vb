' Orders tree nodes by handing the ClaseBase elements they carry to a BingoBaseSorter, so node
' order follows whatever rule that sorter applies to elements. Null nodes are rejected.
Imports Sydadex.BI.Core

Namespace Controles
Friend Class BingoNodeSorter
    Inherits Comparer(Of BingoTreeNode)
    Private BingoBaseSorter As BingoBaseSorter

    Public Sub New(ByVal miBingoBaseSorter As BingoBaseSorter)
        MyBase.New()
        BingoBaseSorter = miBingoBaseSorter
    End Sub

    Public Overrides Function Compare(x As BingoTreeNode, y As BingoTreeNode) As Integer
        If x Is Nothing Then
            Throw New ArgumentNullException("x")
        End If
        If y Is Nothing Then
            Throw New ArgumentNullException("y")
        End If
        Return BingoBaseSorter.Compare(x.Elemento, y.Elemento)
    End Function
End Class
End Namespace
