Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Catalogos
''' <summary>Estructura de un campo de una tabla de la base de datos (sólo lectura).</summary>
<attBingoForm(TiposBase.CampoReal, "Campo", "Estructura de este campo en la base de datos.", FormBorderStyle.Sizable, MsgBoxStyle.OkOnly)> _
Friend Class FrmCampoReal
    Inherits UserControl
    Implements IBingoForm

    ''' <summary>
    ''' A PropertyGrid without a toolbar fills the control and lists the public properties of the
    ''' CampoReal that is passed in.
    ''' </summary>
    Public Sub New(ByVal campo As BI.Recursos.CampoReal)
        Size = New Size(420, 320)
        Controls.Add(New PropertyGrid With {.Dock = DockStyle.Fill, .SelectedObject = campo, .ToolbarVisible = False, .Enabled = True})
    End Sub

    ''' <summary>
    ''' Accepting always succeeds, and Cancelar does nothing, because this form keeps no state of
    ''' its own to save or undo.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub
End Class
End Namespace
