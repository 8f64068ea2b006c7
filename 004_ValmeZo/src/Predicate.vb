' Represents one filter condition and renders it as Sydadex SQL and as readable text. The
' condition has a left side held in Value, an operator, and an ordered list of right-hand
' expressions in Expresiones. The shared CreatePredicate overloads pick the result by input type:
' a MultiPredicate for multi-predicate expressions, and otherwise a Predicate. That Predicate's
' constructor fills Expresiones from a business item, a filtered object or a parsed expression.
' Each constructor first runs the parameterless one, so the list and WhereClause exist before
' values are added, and sets Operator before adding values, because setting it reshapes the list.
Imports Sydadex.Sql

Public Class Predicate
    Inherits PredicateBase
    Implements IQueryPredicate

#Region "Fields & Properties"
    Private _Expresiones As Expresiones
    Private _Operator As OperatorType = OperatorType.Equal

#End Region

#Region "New"
    ''' <summary>
    ''' Dispatches on the runtime type so callers holding an untyped object reach the matching
    ''' overload; any other type, and Nothing, gives Nothing rather than an exception.
    ''' </summary>
    Public Shared Function CreatePredicate(o As Object) As PredicateBase
        If TypeOf o Is ICommonBusinessItem Then
            Return CreatePredicate(DirectCast(o, ICommonBusinessItem))
        ElseIf TypeOf o Is ObjetoFiltrado Then
            Return CreatePredicate(DirectCast(o, ObjetoFiltrado))
        ElseIf TypeOf o Is IExpression Then
            Return CreatePredicate(DirectCast(o, IExpression))
        End If

        Return Nothing
    End Function
    Public Shared Function CreatePredicate(o As ICommonBusinessItem) As PredicateBase
        Return (New Predicate(o))
    End Function
    Public Shared Function CreatePredicate(o As ObjetoFiltrado) As PredicateBase
        Return (New Predicate(o))
    End Function
    Public Shared Function CreatePredicate(p As IExpression) As PredicateBase
        ' A multi-predicate expression is wrapped whole in a MultiPredicate; every other
        ' expression becomes a single Predicate.
        If p.IsMultiPredicate Then
            Return New MultiPredicate(p)
        End If

        p.IsPredicate()
        Return (New Predicate(p))
    End Function
#End Region

    ''' <summary>
    ''' Lista de expresiones que participarán en el predicado:
    ''' </summary>
    Public Property Expressions As IEnumerable(Of IExpression) Implements IQueryPredicate.Expressions
        Get
            ' The interface view hands out the same Expresiones instance, and the setter refills
            ' that instance through AsignarExpresiones instead of replacing it, so the collection
            ' created with this predicate in the constructor stays in place.
            Return Expresiones
        End Get
        Set(value As IEnumerable(Of IExpression))
            Expresiones.AsignarExpresiones(value)
        End Set
    End Property
    Public Property Expresiones As Expresiones
        Get
            Return _Expresiones
        End Get
        Set(value As Expresiones)
            _Expresiones = value
        End Set
    End Property

#Region "Binding Properties"
    Public Overrides Sub ChangeCatalog(newCatalog As ICommonCatalog)
        MyBase.ChangeCatalog(newCatalog)
        ' The right-hand expressions follow the base onto the new catalog so both sides resolve
        ' against the same one.
        Expresiones.ForEach(Sub(exp) exp.ChangeCatalog(newCatalog))
    End Sub
    Public Property [Operator]() As OperatorType
        Get
            ' An item flagged EsFiltro carries its own condition, so the getter reports None
            ' whatever is stored, and ToReadableString then shows only the left part.
            If BusinessItem IsNot Nothing AndAlso BusinessItem.EsFiltro Then Return OperatorType.None
            Return _Operator
        End Get
        Set(ByVal value As OperatorType)
            _Operator = value

            ' Changing the operator can change the expression list, which is why the constructors
            ' set Operator before adding values.
            Expresiones.AdaptarColeccionSegunOperador()
        End Set
    End Property
#End Region

#Region "Constructors"
    Public Sub New()
        ' Every other constructor starts here: the expression list is bound to this predicate and
        ' an empty MultiPredicate backs LeftPartPredicates.
        Expresiones = New Expresiones(Me)
        Me.WhereClause = New MultiPredicate
        FilterType = FilterType.Internal
    End Sub
    Public Sub New(obj As ICommonBusinessItem)
        MyClass.New()
        Value = obj
        ' A measure starts with one numeric right-hand value, 0.0.
        If obj.Definition.IsMeasure(Me.FindEngineContext) Then
            Expresiones.AddNewExpression(New SydadexExpression(0.0))
        End If
    End Sub

    Public Sub New(objf As ObjetoFiltrado)
        MyClass.New(objf.Objeto)
        ' A single DBNull filter means a Blank test with no values; one other value gives Equal
        ' and several give In, e.g. filters 1, 2 and 3 give In with three expressions.
        If objf.Filtros.Count = 1 AndAlso objf.Filtros.Single Is DBNull.Value Then
            Me.Operator = OperatorType.Blank
        Else
            Me.Operator = If(objf.Filtros.Count = 1, OperatorType.Equal, OperatorType.In)
            Expresiones.AsignarExpresiones(objf.Filtros)
        End If
    End Sub
    Public Sub New(p As IExpression)
        MyClass.New()
        ' With no left operand the expression itself is the left side; otherwise its left operand
        ' is.
        If p.LeftOperand Is Nothing Then
            Me.Value = p
        Else
            Me.Value = p.LeftOperand
        End If

        Me.Operator = p.PredicateOperator

        ' Between keeps both bounds in order, and SydadexSql and ExpresionesComoString later read
        ' them as the first and last items.
        If p.IsPredicateBetween Then
            Me.Expresiones.AddNewExpression(p.RightOperandBetween1)
            Me.Expresiones.AddNewExpression(p.RightOperandBetween2)
        ElseIf p.IsPredicateThat Then
            ' The nested condition is kept as the only expression, which ExpresionesComoString
            ' later reads with Single.
            Me.Expresiones.AddNewExpression(New MultiPredicate(p.PredicateThat))
        ElseIf p.IsPredicateInSubquery Then
            ' The subquery is stored as the only expression and is later cast to Query for
            ' display.
            Me.Expresiones.AddNewExpression(p.InSubquery)
        Else
            ' List operators add every item in order; other operators add the right operand only
            ' when one exists, so operators without one leave the list empty.
            If p.IsPredicateIn OrElse p.IsStringComparisionListPredicate Then
                For Each expresion In p.ExpressionListItems
                    Me.Expresiones.AddNewExpression(expresion)
                Next
            Else
                If p.RightOperand IsNot Nothing Then Me.Expresiones.AddNewExpression(p.RightOperand)
            End If
        End If
    End Sub
#End Region

    Public Sub AddDefaultExpression()
        ' Measures default to 0.0 and other items to SelectAll.Value.
        If EsPredicadoDeIndicador() Then
            Me.Expresiones.AddNewExpression(New SydadexExpression(0.0))
        Else
            Me.Expresiones.AddNewExpression(New SydadexExpression(SelectAll.Value))
        End If
    End Sub

    Public Function EsPredicadoPredefinido()
        Return BusinessItem IsNot Nothing AndAlso BusinessItem.EsFiltro
    End Function
    Public Function EsPredicadoDeIndicador() As Boolean
        Return Me.LeftOperand.IsMeasure(FindEngineContext())
    End Function

#Region "Representación textual"
    ''' <summary>
    ''' Representación legible de las expresiones del predicado.
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property ExpresionesComoString As String
        Get
            ' With no values the right part is empty, so ToReadableString ends right after the
            ' operator text.
            If Me.Expresiones.Count = 0 Then Return String.Empty

            Dim formato As String
            ' Values use the item's display format pattern; without a business item "{0}" prints
            ' each value unformatted.
            If Me.BusinessItem IsNot Nothing Then
                formato = Me.BusinessItem.DisplayFormat(FindEngineContext).DisplayFormatToFormatPattern()
            Else
                formato = "{0}"
            End If
            Dim valoresComoString = From e In Me.Expresiones Select e.ValorToString(formato)
            If Me.Operator.EsSubConsulta Then
                ' A subquery must be the single expression or Single throws; its column aliases
                ' and readable predicates fill the localized literal.
                Dim sub1 As Query = Me.Expresiones.Single
                Dim campos = String.Join(", ", sub1.Columns.Select(Function(c) c.Alias))
                Dim texto = sub1.Predicates.ToReadableString

                Return String.Format(ValmeZo.Language.Literals.ParameterFilteredByParameter, campos, texto)
            Else
                If Me.Operator.EsQue Then
                    Return CType(Me.Expresiones.Single, MultiPredicate).ToReadableString
                Else
                    ' Between shows the first and last formatted values, e.g. 1 and 10; every
                    ' other operator joins all values with ", ".
                    If Me.Operator.EsEntre Then
                        Return String.Format(ValmeZo.Language.Literals.ParameterAndParameter, valoresComoString.FirstOrDefault, valoresComoString.LastOrDefault)
                    Else
                        Return String.Join(", ", valoresComoString)
                    End If
                End If
            End If
        End Get
    End Property

    Private Property LeftPart As IExpression Implements IQueryPredicate.LeftPart
        Get
            ' The left side is rebuilt on every read by turning Value into SQL text and parsing it
            ' against the current catalog; the setter only stores Value.
            Return ExtensionesGenerales.ObjectToSqlFormat(Value).ToExpression(Catalog)
        End Get
        Set(leftValue As IExpression)
            Me.Value = leftValue
        End Set
    End Property

    Private Property LeftPartPredicates As IEnumerable(Of IQueryPredicateBase) Implements IQueryPredicate.LeftPartPredicates
        Get
            ' No sub-predicates gives Nothing, not an empty sequence; the setter wraps any
            ' sequence in a new MultiPredicate.
            If WhereClause Is Nothing OrElse WhereClause.SubPredicates.Count = 0 Then
                Return Nothing
            Else
                Return WhereClause.SubPredicates
            End If
        End Get
        Set(value As IEnumerable(Of IQueryPredicateBase))
            WhereClause = New MultiPredicate(value)
        End Set
    End Property
#End Region

#Region "Representación en SQL"

    Public Overrides Function SydadexSql() As String
        ' Without a left value no clause is built and the literal "***" is returned.
        If Me.Value Is Nothing Then Return "***"

        ' The operator pattern takes the left SQL as {0}; Between fills {1} and {2} with the first
        ' and last values, e.g. 5 and 9, while other operators get all values joined by "," with
        ' no spaces, e.g. "1,2,3", or an empty string when there are none.
        Dim pLeft As String = MyBase.SydadexSql()
        Dim values = ValoresEnSql.ToList()
        If Me.Operator = OperatorType.Between And values.Count > 0 Then
            Return String.format(Me.Operator.Pattern, pLeft, values.First, values.Last)
        Else
            If values.Count = 0 Then
                Return String.format(Me.Operator.Pattern, pLeft, String.Empty)
            Else
                Dim v = String.Join(",", values)
                Return String.format(Me.Operator.Pattern, pLeft, v)
            End If
        End If
    End Function
    Private Iterator Function ValoresEnSql() As IEnumerable(Of String)
        ' A missing list yields an empty sequence, which SydadexSql treats as no values.
        If Me.Expresiones Is Nothing Then Return

        For Each elemento In Me.Expresiones
            Dim resultado = elemento.SydadexSql()
            Yield resultado
        Next
    End Function
#End Region

    Public Function LeftPartLegible() As String
        Return MyBase.ToReadableString()
    End Function
    Public Overrides Function ToReadableString() As String
        Dim pLeftLegible = LeftPartLegible()

        If Me.Operator <> OperatorType.None Then
            ' The operator description is lower-cased for the sentence; a missing description
            ' leaves that slot empty.
            Dim pOperatorString = Me.Operator.Description?.ToLowerInvariant()
            Dim pRightString = ExpresionesComoString
            Return String.Format("{0} {1} {2}", pLeftLegible, pOperatorString, pRightString)
        Else
            Return pLeftLegible
        End If
    End Function

    Public Overrides Function ToShortReadableString() As String
        ' For Equal and In the operator is left out: numeric and Boolean items show the left part
        ' then the values, a single plain empty-string value shows the ParameterEmpty text, and
        ' anything else shows only the values; other operators use the full readable text.
        If Me.Operator = OperatorType.Equal Or Me.Operator = OperatorType.In Then
            If Me.BusinessItem IsNot Nothing AndAlso (Me.BusinessItem.GetDataType.IsNumericType Or Me.BusinessItem.GetDataType Is GetType(Boolean)) Then
                Return String.Format("{0} {1}", Me.LeftPartLegible(), Me.ExpresionesComoString)
            ElseIf Me.Expresiones.Count = 1 AndAlso Not Me.Expresiones.Single.IsUsingSqlVariables AndAlso String.Empty.IsEqual(Me.Expresiones.Single.GetExpressionValue) Then
                Return String.Format(Language.Literals.ParameterEmpty, Me.LeftPartLegible())
            Else
                Return Me.ExpresionesComoString
            End If
        Else
            Return Me.ToReadableString()
        End If
    End Function
End Class
