Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

''' <summary>
''' The columns of a query, in order. A column added here gets the collection as its parent, and
''' a change to the list or to any of its columns is passed on through SolicitudActualizarEvent.
''' </summary>
Partial Public Class QueryColumnCollection
    Inherits ObservableCollection(Of QueryColumn)

    Public ReadOnly Property Query As Query

    Public Event SolicitudActualizarEvent As EventHandler

    Public Sub New(query As Query)
        Me.Query = query
    End Sub

    Public Sub New(query As Query, cols As IEnumerable(Of IQueryColumn))
        Me.New(query)
        For Each col In cols.EmptyIfNull
            AddColumna(New QueryColumn(query, DirectCast(col, QueryColumn)))
        Next
    End Sub

    Public Sub AddColumna(col As QueryColumn)
        Me.Add(col)
    End Sub

    Public Sub AddColumna(col As ISydadexColumn)
        Me.Add(New QueryColumn(Query, col))
    End Sub

    Public Sub AddColumna(o As ICommonBusinessItem)
        Me.Add(New QueryColumn(Query, o))
    End Sub

    ''' <summary>
    ''' The new column takes the place of col.
    ''' </summary>
    Public Sub Replace(col As QueryColumn, o As ICommonBusinessItem)
        Dim index = Me.IndexOf(col)
        Me(index) = New QueryColumn(Query, o)
    End Sub

    Public Sub InsertColumnaAfter(col As QueryColumn, o As ICommonBusinessItem)
        Me.Insert(Me.IndexOf(col) + 1, New QueryColumn(Query, o))
    End Sub

    ''' <summary>
    ''' The measures of the query.
    ''' </summary>
    Public Function Indicadores() As IEnumerable(Of QueryColumn)
        Return Me.Where(Function(c) c.IsMeasure).ToList
    End Function

    ''' <summary>
    ''' The other columns whose expression names the given internal alias.
    ''' </summary>
    Public Function ColumnsWithReferenceTo(aliasInterno As String) As IEnumerable(Of QueryColumn)
        Return Me.Where(Function(c) c.SydadexExpression IsNot Nothing AndAlso c.SydadexExpression.SydadexSql.IndexOf(aliasInterno.EncorchetaSiToca, StringComparison.OrdinalIgnoreCase) >= 0).ToList
    End Function

    ''' <summary>
    ''' Each column reads its expression again against the query's catalog.
    ''' </summary>
    Public Sub RefreshColumnsTypes()
        For Each col In Me
            col.SetParent(Me)
            col.UpdateCatalog()
        Next
    End Sub

    Protected Overrides Sub OnCollectionChanged(e As NotifyCollectionChangedEventArgs)
        IsCollectionBeingModified = True
        Try
            OnColumnsChanged(e)
        Finally
            IsCollectionBeingModified = False
        End Try
    End Sub

    Private Sub OnColumnsChanged(e As NotifyCollectionChangedEventArgs)
        For Each col In If(e.OldItems, New ArrayList).Cast(Of QueryColumn)
            RemoveHandler col.SolicitudActualizarEvent, AddressOf OnColumnChanged
        Next
        For Each col In If(e.NewItems, New ArrayList).Cast(Of QueryColumn)
            col.SetParent(Me)
            AddHandler col.SolicitudActualizarEvent, AddressOf OnColumnChanged
        Next
        MyBase.OnCollectionChanged(e)
        RaiseEvent SolicitudActualizarEvent(Me, EventArgs.Empty)
    End Sub

    Private Sub OnColumnChanged(sender As Object, e As EventArgs)
        RaiseEvent SolicitudActualizarEvent(sender, e)
    End Sub
End Class
