' A predicate collection, owned by an expression, that turns incoming objects into predicates.
' Ready predicates pass through unchanged. Library predicate expressions and business items marked
' as filters are converted, and anything else yields Nothing. Both AddPredicate overloads route
' through Predicate.CreatePredicate.
Imports Sydadex.Sql

Public Class Predicados
    Inherits PredicateCollection

    Public Sub New(exp As SydadexExpression)
        MyBase.New(exp)

    End Sub

    Protected Overrides Function TryNewPredicateFrom(obj As Object) As PredicateBase
        If TypeOf (obj) Is PredicateBase Then
            Return DirectCast(obj, PredicateBase)
        ElseIf TypeOf (obj) Is Sydadex.Sql.IExpression Then
            Dim exp = DirectCast(obj, Sydadex.Sql.IExpression)
            If exp.IsPredicate() Then
                Return Predicate.CreatePredicate(obj)
            ElseIf exp.IsBusinessItem AndAlso exp.BusinessItem.EsFiltro Then
                Return New Predicate(exp.BusinessItem.Cast(Of ICommonBusinessItem))
            End If
        End If
        Return Nothing
    End Function

    Public Overrides Sub AddPredicate(objf As ObjetoFiltrado)
        MyBase.AddPredicate(Predicate.CreatePredicate(objf))
    End Sub

    Public Overrides Sub AddPredicate(o As ICommonBusinessItem)
        MyBase.AddPredicate(Predicate.CreatePredicate(o))
    End Sub
End Class
