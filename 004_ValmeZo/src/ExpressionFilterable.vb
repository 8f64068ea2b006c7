''' <summary>
''' An expression whose base is built together with a new MultiPredicate. It hides its catalog while
''' it sits as a calculated column of a parent Query and otherwise uses the base catalog.
''' </summary>
Public Class ExpressionFilterable
    Inherits SydadexExpression

    Public Sub New()
        MyBase.New(New MultiPredicate)
    End Sub
    Public Sub New(o As Object)
        MyBase.New(o, New MultiPredicate)
        ' Catalog recalculation on parent change is turned on only when the expression is built
        ' from a library expression that already has a catalog.
        If TypeOf (o) Is Sydadex.Sql.IExpression Then
            Me.RecalculateCatalogOnParentChanged = Me.Catalog IsNot Nothing
        End If
    End Sub
    Public Overrides Property Catalog As ICommonCatalog
        Get
            If IsExpressionInCalculateColumn() Then
                Return Nothing
            End If
            Return MyBase.Catalog
        End Get
        Set(ByVal Value As ICommonCatalog)
            MyBase.Catalog = Value
        End Set
    End Property

    Public ReadOnly Property IsExpressionInCalculateColumn As Boolean
        Get
            ' True only when the parent is a Query that lists this very instance as a calculated
            ' column. Any other parent gives False.
            If TypeOf (Me.ParentExpression) Is Query Then
                Dim consulta = DirectCast(Me.ParentExpression, Query)
                Return consulta.Columns IsNot Nothing AndAlso consulta.Columns.Any(Function(c) c.SydadexExpression Is Me AndAlso c.IsCalculated)
            End If
            Return False
        End Get
    End Property

End Class
