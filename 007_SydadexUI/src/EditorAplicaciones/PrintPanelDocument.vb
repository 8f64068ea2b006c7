' Prints a snapshot of a user control. The constructor captures the control's client area into a
' bitmap once, and the PrintPage handler scales that stored bitmap to fit the page margins and
' centres it. VistaPrevia, Imprimir and ConfigurarPagina open the preview, print and page setup
' dialogs bound to this document, so margins chosen in setup are the ones used when printing. Call
' CapturarPantalla again before printing if the control has changed since construction.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Threading

Namespace EditorAplicaciones
Friend Class PrintPanelDocument : Inherits PrintDocument

    <DllImport("gdi32.dll", EntryPoint:="BitBlt", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function BitBlt(hdcDest As IntPtr, x As Integer, y As Integer, Width As Integer, Height As Integer, hdcSrc As IntPtr, xSrc As Integer, ySrc As Integer, dwRop As Integer) As Boolean
    End Function
    ''' <summary>
    ''' Raster operation code passed to BitBlt; its name marks a straight copy of the source pixels
    ''' onto the destination.
    ''' </summary>
    Private Const SRCCOPY As Integer = 13369376
    Private Bitmap As Bitmap
    Private Panel As UserControl
    Public Sub New(miPanel As UserControl)
        Panel = miPanel
        CapturarPantalla()
    End Sub
    ''' <summary>
    ''' Blocks the calling thread for 300 ms, then replaces the stored bitmap, and every later
    ''' preview or print uses this new capture.
    ''' </summary>
    Public Sub CapturarPantalla()
        Thread.Sleep(300)
        Bitmap = BitmapUserControl(Panel)
    End Sub
    Private mFont As New System.Drawing.Font("Courier New", 12)
    Private Sub PrintPanel(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles Me.PrintPage

        Dim w As Integer = e.MarginBounds.Width
        Dim h As Integer = e.MarginBounds.Height
        Dim miImagen As Bitmap = bitmap
        Dim x, y As Integer
        Dim bmp_escala As Bitmap
        Dim escala As Single
        ' Fits the image inside the margins while keeping its aspect ratio. For example, 650x900
        ' margins and an 800x400 image give 0.5 < 1.38, so escala = 650/800 = 0.8125 and the image
        ' prints at 650x325.
        If (CDbl(miImagen.Height) / CDbl(miImagen.Width)) < (h / w) Then
            escala = w / miImagen.Width
        Else
            escala = h / miImagen.Height
        End If
        bmp_escala = New Bitmap(miImagen, miImagen.Width * escala, miImagen.Height * escala)
        ' Centres the scaled image within the margins. In the example, y = Top + (900 - 325)/2 =
        ' Top + 287.5, which is rounded when assigned to an Integer. Only one page is produced,
        ' because HasMorePages is never set.
        x = e.MarginBounds.Left + (e.MarginBounds.Width - bmp_escala.Width) / 2
        y = e.MarginBounds.Top + (e.MarginBounds.Height - bmp_escala.Height) / 2
        e.Graphics.DrawImage(bmp_escala, x, y)
        bmp_escala.Dispose()
    End Sub
    Private Function BitmapPanel1(p As System.Windows.Forms.Panel) As Bitmap
        Dim bmp = New Bitmap(p.Width, p.Height)
        p.DrawToBitmap(bmp, p.ClientRectangle)
        Return bmp
    End Function

    <Security.SecuritySafeCritical>
    Private Function BitmapUserControl(p As System.Windows.Forms.UserControl) As Bitmap
        Dim g As Graphics = p.CreateGraphics
        Dim bmp As New Bitmap(p.ClientRectangle.Width, p.ClientRectangle.Height, g)
        Dim g2 As Graphics = Graphics.FromImage(bmp)
        Dim dc1 As IntPtr = g.GetHdc
        Dim dc2 As IntPtr = g2.GetHdc
        BitBlt(dc2, 0, 0, p.ClientRectangle.Width, p.ClientRectangle.Height, dc1, p.ClientRectangle.X, p.ClientRectangle.Y, SRCCOPY)
        g.ReleaseHdc(dc1)
        g.Dispose()
        g2.ReleaseHdc(dc2)
        g2.Dispose()
        g.Dispose()
        Return bmp
    End Function

    <Security.SecuritySafeCritical>
    Private Function BitmapPanel(p As System.Windows.Forms.Panel) As Bitmap
        Dim g As Graphics = p.CreateGraphics
        Dim bmp As New Bitmap(p.ClientRectangle.Width, p.ClientRectangle.Height, g)
        Dim g2 As Graphics = Graphics.FromImage(bmp)
        Dim dc1 As IntPtr = g.GetHdc
        Dim dc2 As IntPtr = g2.GetHdc
        BitBlt(dc2, 0, 0, p.ClientRectangle.Width, p.ClientRectangle.Height, dc1, p.ClientRectangle.X, p.ClientRectangle.Y, SRCCOPY)
        g.ReleaseHdc(dc1)
        g.Dispose()
        g2.ReleaseHdc(dc2)
        g2.Dispose()
        g.Dispose()
        Return bmp
    End Function
    ''' <summary>
    ''' Shows a maximized preview dialog, which raises PrintPage on this document to render the
    ''' page.
    ''' </summary>
    Public Sub VistaPrevia()
        Dim dec As New PrintPreviewDialog
        dec.Document = Me
        dec.WindowState = FormWindowState.Maximized
        dec.ShowDialog()
        dec.Dispose()
    End Sub
    Public Sub Imprimir()
        Dim dec As New PrintDialog
        dec.Document = Me
        If dec.ShowDialog = DialogResult.OK Then
            dec.Document.Print()
        End If
    End Sub
    Public Sub ConfigurarPagina()
        Dim psd As New PageSetupDialog
        psd.Document = Me
        psd.AllowMargins = True
        psd.AllowOrientation = True
        psd.AllowPaper = True
        psd.AllowPrinter = True
        psd.ShowDialog()
    End Sub
End Class
End Namespace
