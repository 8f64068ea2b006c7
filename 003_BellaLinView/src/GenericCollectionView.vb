Imports System.Windows.Data

''' <summary>
''' A view of a list whose items pass a typed filter; enumerating it gives the items shown.
''' </summary>
Public Class GenericCollectionView(Of T)
    Inherits ListCollectionView
    Implements IEnumerable(Of T)

    Public Sub New(source As IEnumerable(Of T))
        ' ToList copies the source into a new list once, so later changes to the source enumerable
        ' are not seen by the view.
        MyBase.New(source.ToList)
    End Sub

    Public Shadows Property Filter As Func(Of T, Boolean)
        Get
            Return If(MyBase.Filter Is Nothing, Nothing, Function(item As T) MyBase.Filter(item))
        End Get
        Set(value As Func(Of T, Boolean))
            ' Setting Nothing clears the base filter so every item shows; otherwise each item is
            ' cast to T before the typed filter sees it.
            MyBase.Filter = If(value Is Nothing, Nothing, New Predicate(Of Object)(Function(item) value(CType(item, T))))
        End Set
    End Property

    Private Function ShownItems() As IEnumerator Implements IEnumerable.GetEnumerator
        Return MyBase.GetEnumerator()
    End Function

    ''' <summary>
    ''' Reads every shown item into a list first, casting each to T, so the returned enumerator is a
    ''' snapshot that later filter changes do not alter.
    ''' </summary>
    Public Shadows Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
        Dim items As New List(Of T)
        Dim shown = MyBase.GetEnumerator()
        While shown.MoveNext()
            items.Add(CType(shown.Current, T))
        End While
        Return items.GetEnumerator()
    End Function

End Class
