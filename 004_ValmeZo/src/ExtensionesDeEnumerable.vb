' General helpers for sequences and lists: element-by-element comparison through
' ExtensionesDeObject.IsEqual, duplicate checks, in-place reordering, shuffling, searching,
' flattening and conversion. Several methods read their whole input before doing anything,
' including TieneLoMismo, Load, ForEach and SingleIfOnlyOne. Distinct and AllButLast are lazy
' iterators that run only as they are enumerated. ToAccessiblePath builds an AccessiblePath tree
' from path strings, starting from an empty, allowed root.
Option Explicit On
Option Infer On
Option Strict On
Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeEnumerable


  <Extension>
  Public Function TieneLoMismo(i1 As IEnumerable, i2 As IEnumerable) As Boolean
    ' Either argument being Nothing gives False, even when both are Nothing. The comparison goes
    ' by position, so the same items in a different order also give False.
    If i1 Is Nothing Or i2 Is Nothing Then Return False
    Dim l1 = i1.Cast(Of Object).ToList
    Dim l2 = i2.Cast(Of Object).ToList
    If l1.Count <> l2.Count Then Return False
    For index = 0 To l1.Count - 1
      If ExtensionesDeObject.IsEqual(l1(index), l2(index)) = False Then Return False
    Next
    Return True
  End Function

  <Extension>
  Public Function TieneRepetidos(Of T)(lista As List(Of T)) As Boolean
    ' Each Contains check scans the seen list, so the cost grows with the square of the list
    ' length; for example {1,2,1} returns True at the third item.
    Dim yaVistos As New List(Of T)
    For Each item In lista
      If yaVistos.Contains(item) = True Then
        Return True
      Else
        yaVistos.Add(item)
      End If
    Next
    Return False
  End Function

  <Extension>
  Public Sub Load(i1 As IList, i2 As IEnumerable)
    ' Snapshots are taken so that i1 can be changed while looping. The first pass removes every
    ' item that i2 lacks.
    Dim l1 = i1.Cast(Of Object).ToList
    Dim l2 = i2.Cast(Of Object).ToList
    For Each item In l1
      If l2.Contains(item) = False Then i1.Remove(item)
    Next
    Dim index = 0
    ' For example, i1 {A,B,C} and i2 {C,A}: the first pass leaves {A,C}. At index 0, A is not C,
    ' so C is removed and inserted at 0, giving {C,A}. At index 1, A already matches, so nothing
    ' changes.
    For Each item In l2
      If i1.Count <= index Then
        i1.Add(item)
      Else
        ' IsNot compares references, so an equal but distinct object at this position is still
        ' replaced.
        If i1(index) IsNot item Then
          If l1.Contains(item) Then i1.Remove(item)
          i1.Insert(index, item)
        End If
      End If
      index += 1
    Next
  End Sub

  <Extension>
  Public Function Contains(source As IEnumerable, value As Object) As Boolean
    If source Is Nothing Then Return False
    For Each item In source
      If ExtensionesDeObject.IsEqual(item, value) = True Then Return True
    Next
    Return False
  End Function

  <Extension>
  Public Function TakeWhileFromEnd(Of TSource)(source As IEnumerable(Of TSource), predicate As Func(Of TSource, Boolean)) As IEnumerable(Of TSource)
    ' Items come back last first: {1,2,3,4} with x > 2 gives {4,3}.
    Return source.Reverse.TakeWhile(predicate)
  End Function

  <Extension>
  Public Function Shuffle(Of T)(list As List(Of T)) As List(Of T)
    ' The list is shuffled in place and the same instance is returned. Each position, from the
    ' last down to 1, is swapped with the position that Random.NextInteger(index + 1) returns;
    ' lists of zero or one item come back unchanged.
    Dim index As Integer = list.Count
    While index > 1
      index -= 1
      Dim r As Integer = Random.NextInteger(index + 1)
      Dim tmp As T = list(r)
      list(r) = list(index)
      list(index) = tmp
    End While
    Return list
  End Function

  <Extension>
  Public Function IndexOf(Of T As Class)(items As IEnumerable(Of T), item As T) As Integer
    Dim i = 0
    For Each element In items
      If ExtensionesDeObject.IsEqual(item, element) Then Return i
      i += 1
    Next
    Return -1
  End Function

  <Extension>
  Public Function LastNotNull(items As IEnumerable) As Object
    ' Each non-null item overwrites the result, so the last one wins. The result is Nothing for an
    ' empty sequence or one holding only Nothing.
    Dim result As Object = Nothing
    For Each item In items
      If item IsNot Nothing Then result = item
    Next
    Return result
  End Function

  <Extension>
  Public Sub ForEach(Of TSource)(items As IEnumerable(Of TSource), action As Action(Of TSource))
    ' The items are copied first so that the action can change the source collection without
    ' breaking the loop.
    For Each item In items.ToList
      action(item)
    Next
  End Sub

  <Extension>
  Public Function FirstNotNull(Of TSource)(items As IEnumerable(Of TSource)) As TSource
    Return Sydadex.Sql.ExtensionesDeEnumerable.FirstNotNull(Of TSource)(items)
  End Function

  <Extension>
  Public Function ToExpressionDictionary(list As IEnumerable(Of ISqlVariable)) As ExpressionDictionary
    Dim result As New ExpressionDictionary
    For Each item In list
      result.Add(item.Name, item.Expression)
    Next
    Return result
  End Function

  <Extension>
  Public Function Union(Of T)(enumerableOfEnumerable As IEnumerable(Of IEnumerable(Of T))) As IEnumerable(Of T)
    ' Nothing inner sequences are dropped before flattening, and Nothing elements after it.
    ' Duplicates are kept, so the result is a concatenation.
    Dim filtrado = enumerableOfEnumerable.SkipNulls

    Return filtrado.SelectMany(Function(p) p).SkipNulls
  End Function

  <Extension>
  Public Function ToAccessiblePath(paths As IEnumerable(Of String), Optional onlyTop As Boolean = False) As AccessiblePath
    Dim result As New AccessiblePath With {.Path = String.Empty, .IsAllowed = True, .Items = New AccessiblePath() {}}
    ' Entries ending in "/" are left out of the file list passed to AddSubParts.
    Dim onlyFiles = paths.Where(Function(p) p.EndsWith("/") = False).ToList
    For Each p In paths
      Dim parts = p.PathPartsNotNull
      ' An empty first part is skipped.
      If parts.FirstOrDefault.IsNullOrEmpty Then parts = parts.Skip(1)
      ' With onlyTop, a path of one part is added normally, while a deeper path contributes only
      ' its first part with an empty file list.
      If onlyTop = False OrElse parts.Count = 1 Then
        result.AddSubParts(parts, onlyFiles)
      ElseIf parts.Count > 1 Then
        result.AddSubParts(New String() {parts.First}, New String() {})
      End If
    Next

    Return result
  End Function

  <Extension>
  Public Function ToList(Of T)(enumerable As IEnumerable) As List(Of T)
    Return (From x In enumerable Select CType(x, T)).ToList()
  End Function

  <Extension>
  Public Sub AddRange(list As IList, enumerable As IEnumerable)
    For Each item In enumerable
      list.Add(item)
    Next
  End Sub

  <Extension>
  Public Function SingleIfOnlyOne(Of T)(enumeration As IEnumerable(Of T)) As T
    ' Returns the default of T when there are zero items or more than one.
    Dim list = enumeration.ToList
    If list.Count = 1 Then
      Return list.Single
    Else
      Return Nothing
    End If
  End Function

  <Extension>
  Public Function FindIndex(Of T)(enumeration As IEnumerable(Of T), predicate As Predicate(Of T)) As Integer
    Dim index = 0
    For Each item In enumeration
      If predicate(item) Then
        Return index
      Else
        index += 1
      End If
    Next
    Return -1
  End Function

  <Extension>
  Public Iterator Function Distinct(Of TSource, TResult)(ByVal source As IEnumerable(Of TSource), selector As Func(Of TSource, TResult)) As IEnumerable(Of TSource)
    ' Each selector key keeps its first item: {"a","bb","c"} grouped by length yields {"a","bb"}.
    ' Every lookup scans the seen list.
    Dim all As New List(Of TResult)
    For Each item In source
      Dim x = selector(item)
      If all.Contains(x) Then Continue For
      all.Add(x)
      Yield item
    Next
  End Function

  <Extension>
  Public Iterator Function AllButLast(Of T)(all As IEnumerable(Of T)) As IEnumerable(Of T)
    Dim first As Boolean = True
    ' Each item is yielded one step late, so the final item is never yielded; an empty or
    ' single-item input yields nothing.
    Dim lastValue As T

    For Each item In all
      ' after the first time, return stored value
      If Not first Then
        Yield lastValue
      End If

      first = False

      ' my "temporary" value that will become the return next time
      lastValue = item
    Next
    ' my last value will be "garbage", but that's ok, we don't return it.
  End Function


End Module
