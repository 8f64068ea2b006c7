Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Recursos
''' <summary>Estructura (tablas y campos) de una base de datos, tal como la devuelve el servidor.</summary>
<attBingoForm(TiposBase.DatabaseReal, "Base de datos", "Estructura de esta base de datos.", FormBorderStyle.Sizable, MsgBoxStyle.OkOnly)> _
Friend Class FrmDatabaseReal
    Inherits UserControl
    Implements IBingoForm

    Public Sub New(ByVal db As BI.Recursos.DatabaseReal)
        Size = New Size(600, 400)
        ' The grid is bound directly to the structure table. It is read-only and has no new-row
        ' line, so the form only displays the data.
        Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = db.EstructuraDataTable})
    End Sub

    ''' <summary>
    ''' There is nothing to save, so accepting always succeeds.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    ''' <summary>
    ''' There is nothing to undo on cancel.
    ''' </summary>
    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub
End Class
End Namespace
