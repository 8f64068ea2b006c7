' Holds the operand expressions of one Predicate and keeps them shaped to fit that predicate's
' operator. Each item that enters is wired to the owning predicate: its parent link is set and its
' change handlers are attached, and these are removed again when it leaves. Any change is reported
' upward through ActualizarPredicado. BeginUpdate and EndUpdate bracket bulk edits: while an
' update is open, collection notifications are swallowed, and EndUpdate raises a single Reset
' instead. AsignarExpresiones replaces the contents and then calls AdaptarColeccionSegunOperador,
' which trims, pads, or swaps in a subquery or sub-predicate as the operator requires.
Imports System.Collections.ObjectModel
Imports Sydadex.Sql

Public Class Expresiones
    Inherits ObservableCollection(Of SydadexExpression)

    ''' <summary>
    ''' The item whose IsSelectAll is true, or Nothing. InsertItem, SetItem, RemoveItem and
    ''' OnExpressionValueChanged keep it in step with the contents.
    ''' </summary>
    Private _SelectAllExpresion As SydadexExpression
    Public ReadOnly Property ContainsSelectAll As Boolean
        Get
            Return _SelectAllExpresion IsNot Nothing
        End Get
    End Property

    Private Sub FindSelectAll()
        _SelectAllExpresion = Me.FirstOrDefault(Function(exp) exp.IsSelectAll)
    End Sub

    ''' <summary>
    ''' The owning predicate. Its Operator drives the shaping rules, and it receives the change
    ''' notifications.
    ''' </summary>
    Private ReadOnly Predicate As Predicate
    Public Sub New(p As Predicate)
        Predicate = p
    End Sub

    Public Sub AddNewExpression(obj As Object)
        ' Expression-like objects are added as they are, except a Query, which is added as a clone
        ' rather than the instance passed. Plain values are wrapped in a new SydadexExpression.
        ' Library IExpressions become predicates, bare values or wrapped expressions.
        If EsExpresionBellaLin(obj) AndAlso Not TypeOf (obj) Is Query Then
            Add(DirectCast(obj, SydadexExpression))
        ElseIf TypeOf (obj) Is Query Then
            Add(DirectCast(obj, Query).Clone())
        ElseIf Not TypeOf (obj) Is Sydadex.Sql.IExpression Then
            Add(New SydadexExpression(obj))
        Else
            Dim sydadexExpr = DirectCast(obj, Sydadex.Sql.IExpression)
            If sydadexExpr.IsPredicate() Then
                Add(Predicate.CreatePredicate(sydadexExpr))
            ElseIf sydadexExpr.IsConstant OrElse
              sydadexExpr.IsSelectAll OrElse
              sydadexExpr.IsNull Then
                ' Constants, select-all and null are stored by their underlying value rather than
                ' as the library expression.
                Add(New SydadexExpression(sydadexExpr.GetExpressionValue()))
            Else
                Add(New SydadexExpression(sydadexExpr))
            End If
        End If
    End Sub
    Private _IsUpdating As Boolean
    Public Sub AsignarExpresiones(valores As IEnumerable(Of Object))
        ' A call made while an update is open is ignored entirely, and the contents stay
        ' unchanged.
        If _IsUpdating Then
        Else
            BeginUpdate()
            Me.Clear()
            For Each value In valores
                AddNewExpression(value)
            Next
            ' EndUpdate must come before the adaptation, because AdaptarColeccionSegunOperador
            ' calls BeginUpdate, which throws if an update is still open.
            EndUpdate()
            AdaptarColeccionSegunOperador()
        End If
    End Sub

    Private Shared Function EsExpresionBellaLin(value As Object) As Boolean
        Return TypeOf (value) Is SydadexExpression OrElse TypeOf (value) Is PredicateBase OrElse TypeOf (value) Is Query
    End Function

    Public Function Valores() As IEnumerable(Of Object)
        Return Me.Select(Function(exp) exp.Value)
    End Function

    Public Function ContainsValue(obj As Object) As Object
        Return Valores.Contains(obj)
    End Function

    Friend Sub AdaptarColeccionSegunOperador()
        BeginUpdate()
        ' In and NotIn need exactly one Query as operand, judged by the predicate's Expresiones.
        ' Anything else is replaced by a fresh empty Query.
        If {OperatorType.InCondition, OperatorType.NotInCondition}.Contains(Predicate.Operator) Then
            If (Predicate.Expresiones.Count <> 1 OrElse TypeOf (Predicate.Expresiones.Single) IsNot Query) Then
                CrearExpresionSubConsulta()
            End If
        ElseIf {OperatorType.Exists, OperatorType.NotExists}.Contains(Predicate.Operator) Then
            If (Predicate.Expresiones.Count <> 1 OrElse TypeOf (Predicate.Expresiones.Single) IsNot MultiPredicate) Then
                CrearExpresionSubPredicado()
            End If
        Else
            ' For any other operator, a leftover subquery or sub-predicate is dropped first.
            EliminarExpresionesEspeciales()

            If Not ExtensionesDeTiposOperador.EsLista(Predicate.Operator) AndAlso Not Predicate.Operator.EsSimple Then
                ' Pads with empty expressions up to the operator's minimum. For example, with a
                ' minimum of 2 and one item, one empty expression is added.
                While Me.Count < Predicate.Operator.MinimoSubInstrucciones
                    Add(New SydadexExpression())
                End While
            End If

            If Not ExtensionesDeTiposOperador.EsLista(Predicate.Operator) And Not Predicate.Operator.EsEspecial Then
                If Predicate.Operator = OperatorType.Between Then
                    Dim valores As IEnumerable(Of SydadexExpression)
                    ' Between keeps only the lowest and highest operand. When the business item
                    ' gives an ordered value list, the order is each value's position in that
                    ' list, and a failed lookup counts as -1 and sorts first. Otherwise the order
                    ' is the SydadexSql text, so "10" sorts before "9".
                    If Predicate.BusinessItem?.OrderByListaValores() IsNot Nothing Then
                        Dim listaDeValores = Predicate.BusinessItem.TryListaDeValores
                        valores = Me.OrderBy(Function(exp)
                                                 Return [Try](Of Integer)(Function() listaDeValores.IndexOf(exp.Value), -1)
                                             End Function).ToList
                    Else
                        valores = Me.OrderBy(Function(exp) exp.SydadexSql).ToList
                    End If
                    Dim maxValue = valores.LastOrDefault
                    Dim minValue = valores.FirstOrDefault
                    ' With operands 5, 1 and 9 ordered as text, the minimum is 1 and the maximum
                    ' is 9, so 5 is removed. With a single operand, both ends are the same item
                    ' and nothing is removed.
                    Dim exps = Me.Where(Function(exp) Not {maxValue, minValue}.Contains(exp)).ToList
                    For Each exp In exps
                        Remove(exp)
                    Next
                Else
                    ' Other non-list operators are cut down to their minimum count.
                    Dim minimun = Predicate.Operator.MinimoSubInstrucciones
                    If Me.Count > minimun Then
                        ' A small excess is removed from the end one item at a time. With 1000 or
                        ' more extra items, the first ones are kept, the collection is cleared,
                        ' and those items are added back.
                        If Me.Count - minimun < 1000 Then
                            While Me.Count > minimun
                                Remove(Me.Last)
                            End While
                        Else
                            Dim toKeep = Me.Take(minimun).ToList
                            Clear()
                            toKeep.ForEach(Sub(item) Add(item))
                        End If
                    End If
                End If
            End If
        End If
        EndUpdate()
    End Sub

    Private Sub CrearExpresionSubPredicado()
        Clear()
        Add(New MultiPredicate())
    End Sub

    Private Sub CrearExpresionSubConsulta()
        Clear()
        Add(New Query)
    End Sub

    Private Sub EliminarExpresionesEspeciales()
        For Each exp In Me.Where(Function(e) TypeOf (e) Is Query Or TypeOf (e) Is MultiPredicate).ToList
            Remove(exp)
        Next
    End Sub

    ''' <summary>
    ''' The item is hooked to this collection before the operator rules decide where it goes.
    ''' </summary>
    Protected Overrides Sub InsertItem(i As Integer, p As SydadexExpression)
        PrepareToInsert(p)
        ' For operators with a maximum, a full collection acts as a sliding window. With a minimum
        ' of 2 and items [a, b], adding c at index 2 removes a and inserts c at index 1, giving
        ' [b, c]. The removal and insertion are bracketed as one update unless an update is
        ' already open.
        If (Predicate.Operator.TieneMaximoDeInstrucciones) Then
            If Me.Count > 0 AndAlso Me.Count = Predicate.Operator.MinimoSubInstrucciones Then
                Dim starUpdating As Boolean = BeginUpdateIfNotAlready()
                RemoveAt(0)
                MyBase.InsertItem(i - 1, p)
                If starUpdating Then
                    EndUpdate()
                End If
            Else
                MyBase.InsertItem(i, p)
            End If
        Else
            ' Otherwise a new item displaces any select-all item, and the insertion index is moved
            ' back by one for the removal.
            If ContainsSelectAll Then
                Remove(_SelectAllExpresion)
                i -= 1
            End If
            MyBase.InsertItem(i, p)
        End If
        If p.IsSelectAll Then
            _SelectAllExpresion = p
        End If
    End Sub

    Protected Overrides Sub RemoveItem(index As Integer)
        ' Whether the item is the tracked select-all is read before PrepareToRemove clears the
        ' field. After removal, the remaining items are searched for another select-all item.
        Dim expresion = Me.Item(index)
        Dim esSelectAll = expresion Is _SelectAllExpresion
        PrepareToRemove(expresion)
        MyBase.RemoveItem(index)
        If esSelectAll Then
            FindSelectAll()
        End If
    End Sub

    Private Sub PrepareToInsert(exp As SydadexExpression)
        Dim act = TryCast(exp, IActualizador)
        If act IsNot Nothing Then
            AddHandler act.SolicitudActualizarEvent, AddressOf ActualizarPredicado
        End If
        AddHandler exp.ExpressionChanged, AddressOf OnExpressionValueChanged
        exp.ParentExpression = Predicate
    End Sub

    Private Sub PrepareToRemove(exp As SydadexExpression)
        If exp Is _SelectAllExpresion Then
            _SelectAllExpresion = Nothing
        End If
        RemoveHandler exp.ExpressionChanged, AddressOf OnExpressionValueChanged
        If TypeOf (exp) Is IActualizador Then
            RemoveHandler exp.Cast(Of IActualizador).SolicitudActualizarEvent, AddressOf ActualizarPredicado
        End If
    End Sub

    Protected Overrides Sub SetItem(index As Integer, item As SydadexExpression)
        If index < Me.Count Then
            Dim oldExp As SydadexExpression = Me.Item(index)
            ' Replacing an item unhooks the old one, so it stops reporting to this predicate.
            PrepareToRemove(oldExp)
        End If
        PrepareToInsert(item)
        MyBase.SetItem(index, item)
        If item.IsSelectAll Then
            _SelectAllExpresion = item
        End If
    End Sub
    Protected Overrides Sub ClearItems()
        ' Items are unhooked one by one here because the base clear does not go through
        ' RemoveItem.
        Me.ForEach(Sub(item) PrepareToRemove(item))
        MyBase.ClearItems()
    End Sub

    Private Sub OnExpressionValueChanged(sender As SydadexExpression)
        ' Rescans when an item takes the select-all value, or when the tracked select-all item
        ' takes another value.
        If sender.Value Is Sydadex.Sql.SelectAll.Value Then
            FindSelectAll()
        ElseIf sender Is _SelectAllExpresion AndAlso sender.Value IsNot Sydadex.Sql.SelectAll.Value Then
            FindSelectAll()
        End If

    End Sub

    Private Sub ActualizarPredicado(sender As Object, e As EventArgs)
        Predicate.NotifySomePropertiesMightHaveChanges(sender, e)
    End Sub

    Public Sub BeginUpdate()
        If _IsUpdating Then
            ' Updates do not nest. Callers that may already be inside an update use
            ' BeginUpdateIfNotAlready instead.
            Throw New Exception(Language.Literals.CollectionAlreadyBeingUpdatedExceptionMessage)
        End If
        _IsUpdating = True
    End Sub
    ''' <summary>
    ''' Returns True only when this call opened the update, so the caller knows whether it must call
    ''' EndUpdate.
    ''' </summary>
    Private Function BeginUpdateIfNotAlready() As Boolean
        If _IsUpdating Then
            Return False
        Else
            BeginUpdate()
            Return True
        End If
    End Function

    Protected Overrides Sub OnCollectionChanged(e As Specialized.NotifyCollectionChangedEventArgs)
        ' While an update is open, neither listeners nor the predicate hear about individual
        ' changes.
        If Not _IsUpdating Then
            MyBase.OnCollectionChanged(e)
            ActualizarPredicado(Me, EventArgs.Empty)
        End If
    End Sub

    Public Sub EndUpdate()
        ' The flag is cleared before raising, so the Reset and the predicate notification go
        ' through even when the update changed nothing.
        _IsUpdating = False
        OnCollectionChanged(New Specialized.NotifyCollectionChangedEventArgs(Specialized.NotifyCollectionChangedAction.Reset))
    End Sub

End Class
