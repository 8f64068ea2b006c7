' A group of predicates joined by a single And or Or, and groups can be nested as members of other
' groups. Every constructor chains to the parameterless one. That constructor creates the
' Predicados collection owned by this group, defaults to And, and forwards the collection's update
' requests to NotifySomePropertiesMightHaveChanges. SQL is built from enabled predicates only,
' optionally narrowed to those compatible with a given Query. Readable text joins every predicate
' with the localized connector.
Imports Sydadex.Sql

<Sydadex.Sql.SerializationPriority(Sydadex.Sql.SerializationPriorities.BaseAndWith)>
Public Class MultiPredicate
    Inherits MultiPredicateBase

    Public Shared Function CreateFromExpression(exp As Sydadex.Sql.IExpression) As MultiPredicate
        ' A multi-predicate expression is wrapped as a group, and a single predicate becomes a
        ' one-item And group. Any other expression throws.
        If exp.IsMultiPredicate Then
            Return New MultiPredicate(exp)
        ElseIf exp.IsPredicate Then
            Dim multi = New MultiPredicate
            multi.Predicados.AddPredicate(Predicate.CreatePredicate(exp))
            Return multi
        Else
            Throw New NotImplementedException
        End If
    End Function

    Public Sub New()
        MyBase.New()
        _Predicados = New Predicados(Me)
        Me.UnionType = TiposUnionFiltros.And
        AddHandler Me.Predicados.SolicitudActualizarEvent, AddressOf NotifySomePropertiesMightHaveChanges
    End Sub

    Public Sub New(predicates As IEnumerable(Of IQueryPredicateBase))
        Me.New()
        Me.SubPredicates = predicates
    End Sub
    Public Sub New(c As Sydadex.Sql.ISydadexConsulta)
        Me.New(c?.Predicates)
    End Sub
    Public Sub New(m As Sydadex.Sql.IExpression)
        Me.New()
        If m IsNot Nothing Then
            ' The union type is taken from the library expression, and each of its predicates is
            ' converted and added in order.
            Me.UnionType = If(m.IsMultiPredicateOr, TiposUnionFiltros.Or, TiposUnionFiltros.And)
            For Each p In m.PredicateList
                Me.Predicados.AddPredicate(Predicate.CreatePredicate(p))
            Next
        End If
    End Sub

    Public Shadows ReadOnly Property Predicados As Predicados
        Get
            Return DirectCast(MyBase.Predicados, Predicados)
        End Get
    End Property


    Public Overrides Function SydadexSql() As String
        ' Disabled predicates are left out of the SQL.
        Return ExtensionesDeTipoUnionFiltro.ConcatFilters(Me.UnionType, EnabledPredicates)
    End Function
    Public Function SydadexSqlThatAppliesTo(consultaFiltrada As Query) As String
        If consultaFiltrada Is Nothing Then
            Throw New NullReferenceException(Language.Literals.NullQueryParameterExceptionMessage)
        End If
        Return ExtensionesDeTipoUnionFiltro.ConcatFilters(Me.UnionType, PredicatesCompatiblesWith(consultaFiltrada))
    End Function

    Function PredicatesCompatiblesWith(consultaFiltrada As Query) As IEnumerable(Of PredicateBase)
        Return EnabledPredicates.Where(Function(p) consultaFiltrada.EsCompatibleCon(p))
    End Function

    Public Overloads Function EnabledPredicates() As IEnumerable(Of PredicateBase)
        Return Predicados.Where(Function(p) p.IsEnabled())
    End Function
    Public Overloads Sub NuevoFiltroCombinado()
        Dim multi As New MultiPredicate
        ' Adds an empty nested group with the opposite connector. For example, under an And group
        ' it adds an Or group.
        multi.UnionType = If(UnionType = Sydadex.Sql.TiposUnionFiltros.And, Sydadex.Sql.TiposUnionFiltros.Or, Sydadex.Sql.TiposUnionFiltros.And)
        Me.Predicados.AddPredicate(multi)
    End Sub
    Public Overrides Function ToReadableString() As String
        Dim predicadosLegibles = Me.Predicados.Select(Function(pred) String.Format("{0}", pred.ToReadableString)).ToList
        Return JoinReadableStrings(predicadosLegibles)
    End Function

    Public Overrides Function ToShortReadableString() As String
        Dim predicadosLegibles = Me.Predicados.Select(Function(pred) String.Format("{0}", pred.ToShortReadableString)).ToList
        Return JoinReadableStrings(predicadosLegibles)
    End Function

    Private Function JoinReadableStrings(predicadosLegibles As IEnumerable(Of String)) As String
        ' Parentheses are added only when there is more than one part, so two parts read "(p1) X
        ' (p2)", where X is the localized And or Or literal. A single part stays bare.
        If predicadosLegibles.Count > 1 Then
            predicadosLegibles = predicadosLegibles.Select(Function(p) String.Format("({0})", p)).ToList()
        End If
        Dim oper = If(Me.UnionType = TiposUnionFiltros.And, Language.Literals.AndLowerCase, Language.Literals.OrLowerCase)
        Return String.Join(String.Format(" {0} ", oper), predicadosLegibles)
    End Function

    Private Function CreateFilterColumn(col As QueryColumn, value As Object, op As OperatorType) As PredicateBase
        ' A DBNull value turns EqualTo into Is and DifferentTo into IsNot, because an SQL equality
        ' comparison with NULL never matches. Other operators are kept as given.
        If value Is System.DBNull.Value Then
            If op = OperatorType.EqualTo Then
                op = OperatorType.Is
            ElseIf op = OperatorType.DifferentTo Then
                op = OperatorType.IsNot
            End If
        End If
        ' The operator's pattern is filled with the column's SydadexSqlWithGuids text and the
        ' value in SQL form. The result is parsed against this group's catalog and then turned
        ' into a predicate.
        Return Predicate.CreatePredicate(String.Format(op.Pattern, col.SydadexExpression.SydadexSqlWithGuids(), ObjectToSqlFormat(value)).ToExpression(Me.Catalog))

    End Function
    Public Sub FilterColumn(col As QueryColumn, value As Object, op As OperatorType)
        Me.Predicados.Add(CreateFilterColumn(col, value, op))
    End Sub
    Public Sub FilterColumnInSheet(col As QueryColumn, value As Object, op As OperatorType, sheetGuid As String)
        Dim pred = CreateFilterColumn(col, value, op)
        ' Builds the same predicate as FilterColumn, but limited to the one sheet whose Guid is
        ' given.
        pred.SheetsFiltered = New String() {sheetGuid}
        Me.Predicados.Add(pred)
    End Sub
End Class
