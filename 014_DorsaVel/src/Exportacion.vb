Imports System.Reflection
Imports System.Windows.Media.Imaging
Imports DevExpress.Xpf.Grid
Imports DevExpress.Xpf.Printing
Imports ValmeZo

''' <summary>
''' Prints and exports a view: its own export where it has one (IPrintableWithCustomExport), an
''' image of it, or the document of its printable link.
''' </summary>
Public Module Exportacion

    Public Sub Imprimir(element As Object, documentName As String)
        Dim dialog As New PrintDialog
        If dialog.ShowDialog() = True Then dialog.PrintVisual(DirectCast(element, Visual), documentName)
    End Sub

    ''' <summary>Exports to a temporary file named after the document, and opens it when asked.</summary>
    Public Function Exportar(element As Object, type As ExportTypes, documentName As String, abrir As Boolean) As FileInfo
        Dim extension = GetType(ExportTypes).GetField(type.ToString).GetCustomAttributes(False).Select(Function(a) TryCast(a.GetType.GetProperty("Description")?.GetValue(a), String)).FirstOrDefault(Function(d) d IsNot Nothing)
        Dim file = SydadexDirectories.TempDirectory.Combine(documentName & "." & If(extension, "png"))
        Dim custom = TryCast(element, IPrintableWithCustomExport)
        If custom IsNot Nothing AndAlso custom.IsCustomPrintableForType(type) Then
            custom.CustomExport(type, file)
        ElseIf type = ExportTypes.Image Then
            ExportarImagen(DirectCast(element, FrameworkElement), file)
        Else
            Exportar(PrintableLink(element), type, file)
        End If
        If abrir Then file.Start()
        Return file
    End Function

    ''' <summary>Writes the link's document with its ExportTo method for the type (ExportToPdf, ExportToXlsx...).</summary>
    Public Sub Exportar(link As LinkBase, type As ExportTypes, file As FileInfo)
        Dim name = "ExportTo" & If(type = ExportTypes.Excel, "Xlsx", type.ToString)
        Dim method = link.GetType.GetMethods().FirstOrDefault(Function(m) m.Name.Equals(name, StringComparison.OrdinalIgnoreCase) AndAlso m.GetParameters.FirstOrDefault?.ParameterType Is GetType(String))
        If method Is Nothing Then Throw New NotSupportedException(type.ToString)
        method.Invoke(link, {file.FullName}.Concat(Enumerable.Repeat(Of Object)(Nothing, method.GetParameters.Length - 1)).ToArray)
    End Sub

    ''' <summary>The document of a view, to be joined with others in one.</summary>
    Public Function CrearDocumentoExportar(element As Object, Optional title As String = Nothing) As TemplatedLink
        Return New TemplatedLink(PrintableLink(element))
    End Function

    Private Function PrintableLink(element As Object) As LinkBase
        If TypeOf element Is IPrintable Then Return DirectCast(element, IPrintable).PrintableLink()
        If TypeOf element Is GridControl Then Return New PrintableControlLink(DirectCast(element, GridControl).View)
        If TypeOf element Is DataViewBase Then Return New PrintableControlLink(DirectCast(element, DataViewBase))
        Throw New NotSupportedException(element?.GetType.Name)
    End Function

    Private Sub ExportarImagen(element As FrameworkElement, file As FileInfo)
        Dim bitmap As New RenderTargetBitmap(CInt(Math.Max(1, element.ActualWidth)), CInt(Math.Max(1, element.ActualHeight)), 96, 96, PixelFormats.Pbgra32)
        bitmap.Render(element)
        Dim encoder As New PngBitmapEncoder
        encoder.Frames.Add(BitmapFrame.Create(bitmap))
        Using stream = file.Create()
            encoder.Save(stream)
        End Using
    End Sub

End Module
