' Extends WPF elements: notify a Clon data context, gather the text of nested TextBlocks, force
' bindings to evaluate off-screen, render an element to a bitmap, and clear a binding.
' ForceEvaluateBindings and ForceLoadItems call each other. Items controls get their containers
' generated, and each item template is loaded, bound and evaluated in turn. Other elements get
' their template applied and then wait for an idle dispatcher pass.
#Region " Imports "

Imports System.Runtime.CompilerServices
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data

Imports System.Windows.Media
Imports System.Windows.Media.Imaging
Imports System.Windows.Threading
Imports Sydadex.Sql

Imports ValmeZo

#End Region

Public Module ExtensionesDeFrameworkElement

    <Extension>
    Public Sub NotifySomePropertiesMightHaveChanged(obj As FrameworkElement)
        ' Fails if the DataContext is Nothing or is not a Clon.
        CType(obj.DataContext, Clon).NotifySomePropertiesMightHaveChanged()
    End Sub

    <Extension>
    Public Function GetAllTextBlocksText(ele As FrameworkElement) As String
        If TypeOf ele Is TextBlock Then
            Return DirectCast(ele, TextBlock).GetText
        Else
            Dim textBlocks = ele?.VisualTreeChilds(Of TextBlock)
            If Not textBlocks.IsNullOrEmpty Then
                ' Texts are joined with single spaces, e.g. "Name" and "Ana" give "Name Ana".
                Return String.Join(" ", textBlocks.Select(Function(tb) tb.GetText)).Trim
            End If
        End If
        Return String.Empty
    End Function

    <Extension>
    Public Sub ForceEvaluateBindings(element As System.Windows.FrameworkElement)
        If TypeOf element Is ItemsControl AndAlso CType(element, ItemsControl).ItemsSource IsNot Nothing Then
            ForceLoadItems(CType(element, ItemsControl))
        Else
            element.ApplyTemplate()
            If element.DataContext Is Nothing Then
                ' A placeholder context gives bindings a source to resolve against when none is
                ' set.
                element.DataContext = "Dummy"
            End If
            TriggerUpdateOfInMemoryView()
        End If
    End Sub

    Private Sub ForceLoadItems(itemsControl As ItemsControl)
        Dim generator As Primitives.IItemContainerGenerator = itemsControl.ItemContainerGenerator
        ' Index -1 gives the position before the first item, so generation starts at item 0.
        Dim position = generator.GeneratorPositionFromIndex(-1)
        Using generator.StartAt(position, Primitives.GeneratorDirection.Forward)
            For i = 0 To itemsControl.Items.Count
                Dim mustDispose = False
                Dim container = generator.GenerateNext(mustDispose)
                ' The flag set by GenerateNext is true for newly realized containers, and only
                ' those are prepared and bound here.
                If mustDispose Then
                    generator.PrepareItemContainer(container)
                    If TypeOf container Is ContentControl Then
                        Dim cc = CType(container, ContentControl)
                        Dim fe = CType(cc.ContentTemplate.LoadContent, FrameworkElement)
                        fe.DataContext = cc.Content
                        ForceEvaluateBindings(fe)
                    End If
                End If
            Next
        End Using
    End Sub

    Private Sub TriggerUpdateOfInMemoryView()
        ' Invoke blocks until the dispatcher reaches SystemIdle priority, so queued layout and
        ' binding work runs first.
        Dispatcher.CurrentDispatcher.Invoke(DispatcherPriority.SystemIdle, New DispatcherOperationCallback(Function(arg As Object) Nothing), Nothing)
    End Sub

    ''' <summary>
    ''' En memoria se renderiza el contrl para sacar una imagen del mismo.
    ''' </summary>
    ''' <param name="element"></param>
    ''' <returns></returns>
    ''' <remarks>http://stackoverflow.com/questions/21924424/conversion-wpf-element-to-image</remarks>
    <Extension>
    Public Function ObtenerImagen(element As FrameworkElement) As RenderTargetBitmap
        element.UpdateLayout()
        Dim vb As New VisualBrush(element)
        Dim vis As New DrawingVisual()
        Dim dc As DrawingContext = vis.RenderOpen()

        ' ActualWidth is zero before layout, so the declared Width is used then, and it may be
        ' NaN.
        Dim rw = If(element.ActualWidth > 0, element.ActualWidth, element.Width)
        Dim rh = If(element.ActualHeight > 0, element.ActualHeight, element.Height)
        ' Without an explicit Width or Height, the size the element asks for is used instead.
        If Double.IsNaN(rw) OrElse Double.IsNaN(rh) Then
            element.Measure(New Size(Double.PositiveInfinity, Double.PositiveInfinity))
            If Double.IsNaN(rw) Then rw = element.DesiredSize.Width
            If Double.IsNaN(rh) Then rh = element.DesiredSize.Height
        End If

        ' A white background goes under the visual so that transparent areas come out white in the
        ' image.
        dc.DrawRectangle(Brushes.White, Nothing, New Rect(0, 0, rw, rh))
        dc.DrawRectangle(vb, Nothing, New Rect(0, 0, rw, rh))
        dc.Close()

        ' At 96 DPI one device-independent unit is one pixel, e.g. a 200x50 element gives a 200x50
        ' bitmap; CInt rounds fractional sizes.
        Dim bmp As New RenderTargetBitmap(CInt(rw), CInt(rh), 96, 96, PixelFormats.Pbgra32)
        bmp.Render(vis)
        Return bmp
    End Function

    <Extension>
    Public Sub ClearBinding(element As FrameworkElement, dp As DependencyProperty)
        BindingOperations.ClearBinding(element, dp)
    End Sub

End Module
