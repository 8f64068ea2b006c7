' A BindingList that sorts itself by a bound property. ApplySortCore stores the property and
' direction, sorts the inner list with this class as its IComparer, then raises a Reset change.
' Compare reads those stored fields, so they must be set before list.Sort runs.
Imports System.ComponentModel

Namespace General
Public Class SortableBindingList(Of T)
   Inherits BindingList(Of T)
   Implements IComparer(Of T)

   Private _isSorted As Boolean
   Private _SortDirection As ListSortDirection = ListSortDirection.Ascending
   Private _SortProperty As PropertyDescriptor

   Protected Overrides ReadOnly Property SupportsSortingCore As Boolean
      Get
         Return True
      End Get
   End Property

   Protected Overrides ReadOnly Property IsSortedCore As Boolean
      Get
         Return _isSorted
      End Get
   End Property

   Protected Overrides ReadOnly Property SortDirectionCore As ListSortDirection
      Get
         Return _SortDirection
      End Get
   End Property

   Protected Overrides ReadOnly Property SortPropertyCore As PropertyDescriptor
      Get
         Return _SortProperty
      End Get
   End Property

   Protected Overrides Sub RemoveSortCore()
      _isSorted = False
      _SortDirection = ListSortDirection.Ascending
      _SortProperty = Nothing
   End Sub

   Protected Overrides Sub ApplySortCore(prop As PropertyDescriptor, direction As ListSortDirection)
      _SortProperty = prop
      _SortDirection = direction

      ' Items is the List(Of T) that BindingList wraps, so sorting it in place reorders the bound
      ' list itself.
      Dim list As List(Of T) = DirectCast(Items, List(Of T))
      If list Is Nothing Then Return

      list.Sort(Me)
      _isSorted = True

      OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
   End Sub

   Public Function Compare(lhs As T, rhs As T) As Integer Implements IComparer(Of T).Compare
      Dim result As Integer = OnComparison(lhs, rhs)

      ' Negating the comparison reverses the order for Descending.
      Return If(_SortDirection = ListSortDirection.Descending, (-result), result)
   End Function

   Private Function OnComparison(lhs As T, rhs As T) As Integer
      ' Null items and null property values sort before all others in ascending order.
      Dim lhsValue As Object = If(lhs Is Nothing, Nothing, _SortProperty.GetValue(lhs))
      Dim rhsValue As Object = If(rhs Is Nothing, Nothing, _SortProperty.GetValue(rhs))

      If lhsValue Is Nothing And rhsValue Is Nothing Then Return 0 ' Both are null.
      If rhsValue Is Nothing Then Return 1 ' RHS is null.
      If lhsValue Is Nothing Then Return -1 ' LHS is null.
      ' Past this check, IComparable is used only when both values implement it, and otherwise
      ' their ToString texts are compared.
      If lhsValue.Equals(rhsValue) Then Return 0 ' The Both are same object.

      'fin cordura - ahora comparar

      'probar si son comparables
      If GetType(IComparable).IsAssignableFrom(rhsValue.GetType) AndAlso GetType(IComparable).IsAssignableFrom(lhsValue.GetType) Then
         ' IComparable is tested on both values' types before the cast on the left value.
         Return CType(lhsValue, IComparable).CompareTo(rhsValue)
      Else
         'probar si son cadenas o convertibles a cadenas
         Return lhsValue.ToString.CompareTo(rhsValue.ToString)
      End If

   End Function

End Class
End Namespace
