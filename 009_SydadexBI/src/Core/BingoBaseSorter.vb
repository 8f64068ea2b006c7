Imports Sydadex.Framework

Namespace Core
    Public Class BingoBaseSorter
        Inherits Generic.Comparer(Of ClaseBase)

        Public Overrides Function Compare(ByVal x As ClaseBase, ByVal y As ClaseBase) As Integer
            ' Null items raise an error instead of sorting first.
            If x Is Nothing Then
                Throw New General.SydadexArgumentoNulo("x")
            End If
            If y Is Nothing Then
                Throw New General.SydadexArgumentoNulo("y")
            End If

            Dim cx As DataColumn = x.PosicionColumn()
            Dim cy As DataColumn = y.PosicionColumn()

            ' Items on different position columns are grouped by table name. If either column is
            ' missing or both tables share a name, order falls to position, then name.
            If cx IsNot Nothing And cy IsNot Nothing AndAlso cx IsNot cy AndAlso cx.Table.TableName <> cy.Table.TableName Then
                Return If(cx.Table.TableName > cy.Table.TableName, 1, -1)
            Else
                If x.PosicionValue <> y.PosicionValue Then
                    Return If(x.PosicionValue > y.PosicionValue, 1, -1)
                Else
                    If x.Nombre <> y.Nombre Then
                        Return If(x.Nombre > y.Nombre, 1, -1)
                    Else
                        Return 0
                    End If
                End If
            End If
        End Function

    End Class

End Namespace
