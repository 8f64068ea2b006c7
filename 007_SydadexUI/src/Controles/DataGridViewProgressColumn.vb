' Data grid column whose cells hold an integer percentage and draw it as a horizontal bar with an
' "N%" label. The image-cell painting is kept, but GetFormattedValue always returns the same blank
' 1x1 bitmap, so the base paint draws background and borders with no real image, and Paint then
' draws the bar and text on top.
Namespace Controles

Friend Class DataGridViewProgressColumn

    Inherits DataGridViewImageColumn

    Sub New()
        CellTemplate = New DataGridViewProgressCell
    End Sub

End Class

Friend Class DataGridViewProgressCell : Inherits DataGridViewImageCell

    Sub New()
        Me.ValueType = GetType(Integer)
    End Sub

    Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
        ' Static, so a single bitmap is created once and shared by every call.
        Static emptyImage As New Bitmap(1, 1, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Return emptyImage
    End Function

    Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal cellBounds As System.Drawing.Rectangle, ByVal rowIndex As Integer, ByVal cellState As System.Windows.Forms.DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)

        Dim valor = CInt(value)
        ' A value of 45 gives 0.45. The bar starts 2 px inside the cell and is 0.45 * width - 4
        ' wide, so a 100 px cell gets a 41 px bar.
        Dim percentage = CSng(valor / 100.0)
        Dim foreColorBrush As Brush = New SolidBrush(cellStyle.ForeColor)

        MyBase.Paint(g, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)

        If percentage > 0.0 Then
            Using barBrush As New SolidBrush(Color.FromArgb(163, 189, 242))
                g.FillRectangle(barBrush, cellBounds.X + 2, cellBounds.Y + 2, Convert.ToInt32((percentage * cellBounds.Width - 4.0F)), cellBounds.Height - 4)
            End Using
            g.DrawString(valor.ToString + "%", cellStyle.Font, foreColorBrush, cellBounds.X + 6, cellBounds.Y + 2)
        Else
            ' With zero or a negative value no bar is drawn, and in the current cell's row the
            ' label uses the selection fore color.
            If Me.DataGridView.CurrentCell IsNot Nothing AndAlso Me.DataGridView.CurrentCell.RowIndex = rowIndex Then
                Using selectionBrush As New SolidBrush(cellStyle.SelectionForeColor)
                    g.DrawString(valor.ToString + "%", cellStyle.Font, selectionBrush, cellBounds.X + 6, cellBounds.Y + 2)
                End Using
            Else
                g.DrawString(valor.ToString + "%", cellStyle.Font, foreColorBrush, cellBounds.X + 6, cellBounds.Y + 2)
            End If
        End If
        foreColorBrush.Dispose()
    End Sub

End Class
End Namespace
