Imports System.Runtime.CompilerServices
Imports System.Windows.Controls
Imports System.Windows.Media.Imaging
Imports ValmeZo

''' <summary>Helpers of WPF elements, windows, colours and images used across the library.</summary>
Public Module ExtensionesWpf

    ''' <summary>The nearest logical ancestor of type T, or Nothing.</summary>
    <Extension>
    Public Function LogicalTreeAncestor(Of T As DependencyObject)(obj As DependencyObject) As T
        Dim parent = LogicalTreeHelper.GetParent(obj)
        While parent IsNot Nothing AndAlso Not TypeOf parent Is T
            parent = LogicalTreeHelper.GetParent(parent)
        End While
        Return CType(parent, T)
    End Function

    ''' <summary>The text a text block shows, also when it is made of inlines.</summary>
    <Extension>
    Public Function GetText(textBlock As TextBlock) As String
        Return New Documents.TextRange(textBlock.ContentStart, textBlock.ContentEnd).Text
    End Function

    ''' <summary>The application's active window, else its main window.</summary>
    <Extension>
    Public Function GetActiveWindow(app As Application) As Window
        Return If(app.Windows.OfType(Of Window).FirstOrDefault(Function(w) w.IsActive), app.MainWindow)
    End Function

    ''' <summary>Shows a non-modal window in front of the others.</summary>
    <Extension>
    Public Sub ShowEnsuringNotBehind(window As Window)
        window.Show()
        window.Topmost = True
        window.Activate()
        window.Topmost = False
    End Sub

    ''' <summary>Colour of a named colour ("White", "#AARRGGBB", ...).</summary>
    <Extension>
    Public Function ToMediaColor(named As NamedColor) As Color
        Return CType(ColorConverter.ConvertFromString(named.Name), Color)
    End Function

    <Extension>
    Public Function ToNamedColor(c As Color) As NamedColor
        Return New NamedColor(c.ToString)
    End Function

    ''' <summary>HTML form of the colour, "#RRGGBB".</summary>
    <Extension>
    Public Function ToHexWithoutAlpha(c As Color) As String
        Return $"#{c.R:X2}{c.G:X2}{c.B:X2}"
    End Function

    <Extension>
    Public Function Subtract(c As Color, other As Color) As Color
        Return Color.Subtract(c, other)
    End Function

    ''' <summary>The image as PNG bytes.</summary>
    <Extension>
    Public Function ToImageBytes(image As BitmapSource) As Byte()
        Dim encoder As New PngBitmapEncoder
        encoder.Frames.Add(BitmapFrame.Create(image))
        Using stream As New MemoryStream
            encoder.Save(stream)
            Return stream.ToArray
        End Using
    End Function

    ''' <summary>The image with a number written over its lower right corner.</summary>
    <Extension>
    Public Function AddAnotation(image As ImageSource, number As Integer) As ImageSource
        Dim visual As New DrawingVisual
        Using dc = visual.RenderOpen()
            dc.DrawImage(image, New Rect(0, 0, image.Width, image.Height))
            Dim text As New FormattedText(number.ToString, Globalization.CultureInfo.CurrentCulture, FlowDirection.LeftToRight,
                                          New Typeface("Segoe UI"), image.Height / 2, Brushes.Black, 1.0)
            dc.DrawText(text, New Point(image.Width - text.Width, image.Height - text.Height))
        End Using
        Dim bitmap As New RenderTargetBitmap(CInt(Math.Ceiling(image.Width)), CInt(Math.Ceiling(image.Height)), 96, 96, PixelFormats.Pbgra32)
        bitmap.Render(visual)
        bitmap.Freeze()
        Return bitmap
    End Function

    ''' <summary>Renders HTML with the system's web browser control; the image has the page's size.</summary>
    <Extension>
    Public Function HtmlToImage(html As XElement) As System.Drawing.Bitmap
        Using browser As New System.Windows.Forms.WebBrowser With {.ScrollBarsEnabled = False, .ScriptErrorsSuppressed = True}
            browser.DocumentText = html.ToString
            While browser.ReadyState <> System.Windows.Forms.WebBrowserReadyState.Complete
                System.Windows.Forms.Application.DoEvents()
            End While
            Dim size = browser.Document.Body.ScrollRectangle.Size
            browser.Size = size
            Dim bitmap As New System.Drawing.Bitmap(Math.Max(size.Width, 1), Math.Max(size.Height, 1))
            browser.DrawToBitmap(bitmap, New System.Drawing.Rectangle(System.Drawing.Point.Empty, bitmap.Size))
            Return bitmap
        End Using
    End Function

End Module
