' Adds helpers for DevExpress grids: read a cell value, export or print the grid view through a
' PrintableControlLink, save and restore only its format conditions, and list the data rows behind
' the selection or the source. Export first checks that the target file can be opened exclusively.
' It then builds the document in the background and, once creation finishes, calls the export
' method named by methodName, with the OnStart and OnFinish callbacks around the work. Format
' conditions are serialized by letting only the FormatConditions property through the layout
' serializer.
#Region " Imports "

Imports System.IO
Imports System.Runtime.CompilerServices
Imports DevExpress.Xpf.RichEdit
Imports DevExpress.Xpf.Core.Serialization
Imports System.Windows.Controls
Imports DevExpress.Xpf.Printing

Imports DevExpress.Xpf.Grid
Imports Sydadex.Sql
Imports ValmeZo

#End Region

Public Module ExtensionesDeGridControl
    <Extension>
    Public Function GetCellValue(grid As GridControl, cell As GridCell) As Object
        Try
            Return grid.GetCellValue(cell.RowHandle, cell.Column)
        Catch ex As Exception
            ex.ExcepcionSilenciosa
            ' Any failure reading the cell yields DBNull.Value rather than an exception.
            Return DBNull.Value
        End Try
    End Function

    <Extension>
    Public Function SelectFile(ext As FileExtensions) As FileInfo
        Dim saveOptions As New SaveFileDialogOptions With {.Extensions = {ext}}
        ' The callers treat a Nothing result as no file chosen and do nothing.
        Return Wpf.SaveFileDialog.SelectFile(saveOptions)
    End Function

    <Extension>
    Public Sub Export(dg As GridControl, ext As Common.FileExtensions, methodName As String, OnStart As Action, OnFinish As Action)
        dg.Export(SelectFile(ext), methodName, OnStart, OnFinish)
    End Sub

    <Extension>
    Public Sub ExportXPS(dg As GridControl)
        dg.ExportXPS(SelectFile(FileExtensions.Xps))
    End Sub

    <Extension>
    Private Sub ExportXPS(dg As GridControl, archivo As FileInfo)
        If archivo IsNot Nothing Then
            Dim printableControlLink1 As New PrintableControlLink(dg.View)
            printableControlLink1.ExportToXps(archivo.FullName, New DevExpress.XtraPrinting.XpsExportOptions)
            archivo.Start
        End If
    End Sub

    <Extension>
    Private Sub Export(dg As GridControl, file As FileInfo, methodName As String, OnStart As Action, OnFinish As Action)
        If file IsNot Nothing Then
            If file.ExistsNow Then
                Try
                    ' Opening with FileShare.None fails if another program holds the file; that
                    ' case is reported and the export is abandoned before anything is overwritten.
                    Using fs As New FileStream(file.FullName, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                    End Using
                Catch ex As Exception
                    UserInteraction.Box(String.Format(Language.Literals.TheFileParameterBetweenQuotesIsOpenCloseItBeforeOverwriteIt, file.FullName))
                    Exit Sub
                End Try
            End If
            Dim printableControlLink1 As New PrintableControlLink(dg.View)
            AddHandler printableControlLink1.CreateDocumentFinished, Sub()
                                                                         Try
                                                                             ' The export method is found by reflection as a
                                                                             ' public method on the link taking one String, e.g.
                                                                             ' methodName "ExportToPdf" calls ExportToPdf(path).
                                                                             printableControlLink1.GetType.GetMethod(methodName, {GetType(String)}).Invoke(printableControlLink1, {file.FullName})
                                                                             file.Start
                                                                         Catch
                                                                             UserInteraction.Box(String.Format(Language.Literals.CouldNotGenerateFileParameterBetweenQuotes, file.FullName))
                                                                         End Try
                                                                         ' OnFinish runs whether or not the export succeeded,
                                                                         ' pairing with the OnStart call made before document
                                                                         ' creation.
                                                                         OnFinish.Invoke()
                                                                     End Sub
            OnStart.Invoke()
            ' CreateDocument(True) builds pages in the background; the export itself happens in
            ' the CreateDocumentFinished handler above.
            printableControlLink1.CreateDocument(True)
        End If
    End Sub

    <Extension>
    Public Sub Print(dg As GridControl)
        Dim link As New PrintableControlLink(dg.View)
        link.ShowPrintPreviewDialog(dg.VisualTreeAncestor(Of Windows.Window)())
    End Sub

    <Extension>
    Public Function SerializeFormatConditions(grid As GridControl) As String
        Dim allowSerialization = New AllowPropertyEventHandler(AddressOf OnAllowPropertySerialization)
        ' The handler is attached only for this save, so other layout saves keep all properties.
        grid.AddHandler(DXSerializer.AllowPropertyEvent, allowSerialization)

        Dim stream As New MemoryStream

        grid.SaveLayoutToStream(stream)

        grid.RemoveHandler(DXSerializer.AllowPropertyEvent, allowSerialization)

        Return stream.ReadString
    End Function

    <Extension>
    Public Sub DeserializeFormatConditions(grid As GridControl, conditions As String, col As GridColumn)
        If Not conditions.IsNullOrEmpty Then
            Try
                Dim table = CType(grid.View, TableView)
                ' A throwaway grid and view restore the saved layout so that its conditions can be
                ' moved onto this grid's TableView.
                Dim g As New GridControl
                Dim view As New TableView
                g.View = view
                g.RestoreLayoutFromStream(conditions.ToStream)
                ' Looping over a ToList copy lets conditions be removed from the temporary view
                ' during the loop.
                For Each condition In view.FormatConditions.ToList
                    view.FormatConditions.Remove(condition)
                    ' Conditions tied to a field are retargeted to col, so the saved rules apply
                    ' to that column whatever field they had before.
                    If Not condition.FieldName.IsNullOrEmpty Then condition.FieldName = col.FieldName
                    table.FormatConditions.Add(condition)
                Next
            Catch ex As Exception
                ex.ExcepcionSilenciosa
            End Try
        End If

    End Sub

    Private Sub OnAllowPropertySerialization(sender As Object, e As AllowPropertyEventArgs)
        ' Only the property named FormatConditions is allowed; everything else is left out of the
        ' saved layout.
        e.Allow = e.Property.Name = "FormatConditions"
    End Sub

    <Extension>
    Public Function GetSelectedRows(grid As DataControlBase) As IEnumerable(Of DataRow)
        Return NotDeletedRows(grid.SelectedItems)
    End Function

    <Extension>
    Public Function GetAllRows(grid As DataControlBase) As IEnumerable(Of DataRow)
        Dim dv As DataView = Nothing
        If TypeOf grid.ItemsSource Is DataTable Then
            dv = CType(grid.ItemsSource, DataTable).DefaultView
        ElseIf TypeOf grid.ItemsSource Is DataView Then
            dv = CType(grid.ItemsSource, DataView)
        End If
        If dv IsNot Nothing Then
            Return NotDeletedRows(dv)
        Else
            ' Sources other than a DataTable or DataView yield an empty sequence.
            Return {}
        End If
    End Function

    Private Function NotDeletedRows(rows As IList) As IEnumerable(Of DataRow)
        ' Non-DataRowView items are dropped and deleted rows excluded, e.g. three selected row
        ' views with one deleted give two rows, materialized by ToList.
        Return rows.Cast(Of Object).
            Where(Function(item) TypeOf item Is DataRowView).
            Select(Function(item) New With {item, .drv = CType(item, DataRowView)}).
            Where(Function(a) a.drv.Row.RowState <> DataRowState.Deleted).
            Select(Function(a) a.drv.Row).ToList
    End Function

End Module
