Imports System.Windows.Input

''' <summary>
''' Starts a WPF drag from one element. The object being dragged is also kept in DraggingObject,
''' so drop targets in the same program read it without unpacking the data.
''' </summary>
Public Class DragDropHelper

    ''' <summary>Data format of a drag of several objects; its data is the list of them.</summary>
    Public Class MultiDrag
    End Class

    Public Shared Property DraggingObject As Object
    Public Shared Property IsPerformingDragOperation As Boolean

    Private ReadOnly Element As UIElement
    Private ReadOnly CanDrag As Func(Of Boolean)
    Private StartPoint As Point?

    Public Sub New(element As UIElement, canDrag As Func(Of Boolean))
        Me.Element = element
        Me.CanDrag = canDrag
        AddHandler element.PreviewMouseLeftButtonDown, Sub(s, e) StartPoint = e.GetPosition(element)
        AddHandler element.PreviewMouseLeftButtonUp, Sub(s, e) StartPoint = Nothing
    End Sub

    ''' <summary>True when the left button is down and the mouse moved past the system drag distance.</summary>
    Public Function CanDoDragDrop(e As MouseEventArgs) As Boolean
        If IsPerformingDragOperation OrElse e.LeftButton <> MouseButtonState.Pressed OrElse Not StartPoint.HasValue Then Return False
        If CanDrag IsNot Nothing AndAlso Not CanDrag.Invoke() Then Return False
        Dim delta = e.GetPosition(Element) - StartPoint.Value
        Return Math.Abs(delta.X) >= SystemParameters.MinimumHorizontalDragDistance OrElse
               Math.Abs(delta.Y) >= SystemParameters.MinimumVerticalDragDistance
    End Function

    Public Sub DoDragDrop(type As Type, obj As Object)
        DoDragDrop(Nothing, Nothing, type, obj)
    End Sub

    Public Sub DoDragDrop(format As String, text As String, type As Type, obj As Object)
        Dim data As New DataObject
        If format IsNot Nothing AndAlso text IsNot Nothing Then data.SetData(format, text)
        data.SetData(type, obj)
        Run(data, obj)
    End Sub

    Public Sub DoMultiDragDrop(format As String, texts As IEnumerable(Of String), type As Type, objs As IEnumerable)
        Dim data As New DataObject
        If format IsNot Nothing Then data.SetData(format, String.Join(vbCrLf, texts))
        Dim list = objs.Cast(Of Object).ToList
        data.SetData(GetType(MultiDrag), list)
        data.SetData(type, list.FirstOrDefault)
        Run(data, list.FirstOrDefault)
    End Sub

    Private Sub Run(data As DataObject, obj As Object)
        DraggingObject = obj
        IsPerformingDragOperation = True
        Try
            DragDrop.DoDragDrop(Element, data, DragDropEffects.Copy Or DragDropEffects.Move)
        Finally
            IsPerformingDragOperation = False
            DraggingObject = Nothing
            StartPoint = Nothing
        End Try
    End Sub

End Class
