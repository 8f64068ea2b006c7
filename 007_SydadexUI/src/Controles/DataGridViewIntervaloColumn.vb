Namespace Controles
    ''' <summary>
    ''' Class DataGridViewIntervaloColumn
    ''' </summary>
    Public Class DataGridViewIntervaloColumn
        Inherits DataGridViewImageColumn
        ''' <summary>
        ''' Every cell the grid creates for this column is cloned from this template.
        ''' </summary>
        Sub New()
            ' Set the cell template to a DataGridViewIntervaloCell.
            Me.CellTemplate = New DataGridViewIntervaloCell()
        End Sub

    End Class
End Namespace
