Imports Sydadex.BI.Consultas

Namespace Controles
''' <summary>
''' Celda del intervalo de una tarea: una barra con el tiempo en ejecución frente al estimado
''' (SegundosEstimados) y el tiempo como texto.
''' </summary>
Public Class DataGridViewIntervaloCell
    Inherits DataGridViewImageCell

    ''' <summary>
    ''' Returns a blank 1x1 image whatever the cell holds, so the image cell never tries to turn the
    ''' interval into a picture; all the real drawing happens in Paint. Being Static, the bitmap is
    ''' made once per cell and reused on every call.
    ''' </summary>
    Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
        Static emptyImage As New Bitmap(1, 1, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Return emptyImage
    End Function

    Protected Overrides Sub Paint(ByVal g As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
        ' The base paint goes first, drawing background, border and the blank image, so the bar
        ' and the text are drawn on top of it.
        MyBase.Paint(g, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
        Dim intervalo = TryCast(value, IntervaloTareaBase)
        ' A cell whose value is not an IntervaloTareaBase, including an empty one, gets only the
        ' base painting.
        If intervalo Is Nothing Then Return
        Dim tiempo As TimeSpan = intervalo.TiempoEnEjecucion
        ' Example: 90 s run against 120 s estimated gives 0.75. Max(1, …) makes an estimate of
        ' zero or less divide by 1, and Min caps an overrun at a full bar, so 300 s against 120 s
        ' gives 1.0.
        Dim fraccion = Math.Min(1.0, tiempo.TotalSeconds / Math.Max(1, intervalo.SegundosEstimados))
        If fraccion > 0 Then
            ' The bar is inset 2 px on every side, so in a cell 104 px wide a fraction of 0.75
            ' fills 75 px.
            g.FillRectangle(New SolidBrush(Color.FromArgb(163, 189, 242)), cellBounds.X + 2, cellBounds.Y + 2, CInt(fraccion * (cellBounds.Width - 4)), cellBounds.Height - 4)
        End If
        ' The backslashes escape the colons, as custom TimeSpan formats require; hh is the hours
        ' part of the TimeSpan.
        g.DrawString(tiempo.ToString("hh\:mm\:ss"), cellStyle.Font, New SolidBrush(cellStyle.ForeColor), cellBounds.X + 6, cellBounds.Y + 2)
    End Sub
End Class
End Namespace
