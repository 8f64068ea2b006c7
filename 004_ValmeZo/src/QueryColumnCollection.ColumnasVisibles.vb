Imports Sydadex.Sql

''' <summary>What the grid and the query editor (014) ask of a query's columns.</summary>
Partial Public Class QueryColumnCollection
    ''' <summary>True while a change of the collection is being notified, so a grid does not move columns back meanwhile.</summary>
    Public Property IsCollectionBeingModified As Boolean

    Public Function ColumnasVisibles() As IEnumerable(Of QueryColumn)
        Return Me.Where(Function(c) c.IsVisible)
    End Function

    ''' <summary>The index in the collection of the column shown at this visible position (the last column past the end).</summary>
    Public Function NuevoIndexVisible(visibleIndex As Integer) As Integer
        Dim visibles = ColumnasVisibles.ToList
        Return If(visibleIndex < visibles.Count, IndexOf(visibles(visibleIndex)), Count - 1)
    End Function

    ''' <summary>A received expression: a business item becomes its column, any other a calculated column of that expression.</summary>
    Public Sub AddColumna(exp As IExpression)
        If exp.IsBusinessItem Then
            AddColumna(DirectCast(exp.BusinessItem, ICommonBusinessItem))
        Else
            Dim col = New QueryColumn(Query, exp.SydadexSql)
            col.SydadexExpression.Value = exp
            Add(col)
        End If
    End Sub
End Class
