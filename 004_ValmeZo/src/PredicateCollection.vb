Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

''' <summary>
''' The predicates of a filter group. A predicate added here gets the collection as its Padre,
''' and a change to the list or to any of its predicates is passed on through
''' SolicitudActualizarEvent.
''' </summary>
Public MustInherit Class PredicateCollection
    Inherits ObservableCollection(Of PredicateBase)

    Public ReadOnly Property Expression As SydadexExpression

    Public Event SolicitudActualizarEvent As EventHandler

    Public Sub New(exp As SydadexExpression)
        Me.Expression = exp
    End Sub

    ''' <summary>
    ''' The predicate that obj stands for, or Nothing when it stands for none.
    ''' </summary>
    Protected MustOverride Function TryNewPredicateFrom(obj As Object) As PredicateBase

    Public Overridable Sub AddPredicate(p As PredicateBase)
        If p IsNot Nothing Then Me.Add(p)
    End Sub

    Public MustOverride Sub AddPredicate(objf As ObjetoFiltrado)

    Public MustOverride Sub AddPredicate(o As ICommonBusinessItem)

    Public Sub ReplacePredicates(predicates As IEnumerable(Of PredicateBase))
        Dim list = predicates.EmptyIfNull.ToList
        Me.Clear()
        list.ForEach(AddressOf AddPredicate)
    End Sub

    Public Sub ReplacePredicates(exp As IExpression)
        Me.Clear()
        AddPredicate(TryNewPredicateFrom(exp))
    End Sub

    Protected Overrides Sub OnCollectionChanged(e As NotifyCollectionChangedEventArgs)
        For Each p In If(e.OldItems, New ArrayList).Cast(Of PredicateBase)
            RemoveHandler p.SolicitudActualizarEvent, AddressOf OnPredicateChanged
            If p.Padre Is Me Then p.Padre = Nothing
        Next
        For Each p In If(e.NewItems, New ArrayList).Cast(Of PredicateBase)
            p.Padre = Me
            AddHandler p.SolicitudActualizarEvent, AddressOf OnPredicateChanged
        Next
        MyBase.OnCollectionChanged(e)
        RaiseEvent SolicitudActualizarEvent(Me, EventArgs.Empty)
    End Sub

    Private Sub OnPredicateChanged(sender As Object, e As EventArgs)
        RaiseEvent SolicitudActualizarEvent(sender, e)
    End Sub
End Class
