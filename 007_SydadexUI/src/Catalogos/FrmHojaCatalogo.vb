' Edits a Hoja's name, description and three display flags. The constructor keeps the Hoja, the
' Load handler copies its values into the controls through Leer, and Aceptar copies the controls
' back. Only Aceptar writes to the Hoja, and Cancelar does nothing, so closing without Aceptar
' leaves the Hoja as it was.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos

Namespace Catalogos
<Sydadex.UI.Comun.attBingoForm(TiposBase.Hoja, "Hoja", "Defina las características básicas de esta hoja.", System.Windows.Forms.FormBorderStyle.Fixed3D)> _
Friend Class FrmHojaCatalogo
    Implements Sydadex.UI.Comun.IBingoForm

    Private HojaCatalogo As Hoja

    Sub New(ByVal miHoja As Hoja)
        HojaCatalogo = miHoja
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs from the Load handler, so the controls show the Hoja's values before the user first
    ''' sees the form.
    ''' </summary>
    Sub Leer()
        txtCatalogo.Text = HojaCatalogo.Nombre
        txtDescripcion.Text = HojaCatalogo.Descripcion
        chkMostrarIconos.Checked = HojaCatalogo.MostrarIconos
        chkColorear.Checked = HojaCatalogo.ColorearRelaciones
        chkRegistros.Checked = HojaCatalogo.MostrarNreg
    End Sub

    ''' <summary>
    ''' Always returns True, and no field is checked, so an empty name or description is written as
    ''' is.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements Sydadex.UI.Comun.IBingoForm.Aceptar
        Dim res As Boolean = True
        HojaCatalogo.Descripcion = txtDescripcion.Text
        HojaCatalogo.Nombre = txtCatalogo.Text
        HojaCatalogo.MostrarIconos = chkMostrarIconos.Checked
        HojaCatalogo.ColorearRelaciones = chkColorear.Checked
        HojaCatalogo.MostrarNreg = chkRegistros.Checked
        Return res
    End Function

    Private Sub frmPropCatalogo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Leer()
    End Sub

    Public Sub Cancelar() Implements Sydadex.UI.Comun.IBingoForm.Cancelar

    End Sub

    Private Sub txtCatalogo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCatalogo.TextChanged

    End Sub

    Private Sub Label1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label1.Paint

    End Sub
End Class
End Namespace
