' Detail form for a TipoDato: Leer copies its name, three flags and TiposDatoBNG value into the
' controls on load, and Aceptar copies them back; Cancelar leaves the object unchanged because
' nothing is written before Aceptar.
Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Recursos
<attBingoForm(TiposBase.TipoDato, "Tipo de dato", "Debe definir todos los tipos de datos que utilice esta tecnología.", Windows.Forms.FormBorderStyle.Fixed3D)> _
Friend Class FrmTipoDato
    Inherits System.Windows.Forms.UserControl
    Implements IBingoForm

    Private TipoDato As Sydadex.BI.Recursos.TipoDato

    Public Sub New(tiTipo As Sydadex.BI.Recursos.TipoDato)
        TipoDato = tiTipo
        InitializeComponent()

    End Sub

    Public Sub Leer()
        Me.txtNombre.Text = TipoDato.Nombre
        Me.CheckPrecision.Checked = TipoDato.TieneNumPrecision
        Me.chkLongitud.Checked = TipoDato.TieneCharLongitud
        Me.chkEscala.Checked = TipoDato.TieneNumEscala
        ' Clearing first keeps repeated Leer calls from piling up items in the combo.
        Me.ComboTipoBNG.Items.Clear()
        UIHelpers.CargarComboEnum(Me.ComboTipoBNG, GetType(TiposDatoBNG), TipoDato.TipoDatoBng)
    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Dim bOk As Boolean = True
        TipoDato.Nombre = Me.txtNombre.Text
        TipoDato.TieneNumPrecision = Me.CheckPrecision.Checked
        TipoDato.TieneNumEscala = Me.chkEscala.Checked
        TipoDato.TieneCharLongitud = Me.chkLongitud.Checked
        ' Enum.Parse turns the combo text back into TiposDatoBNG; text that names no member raises
        ' an exception rather than returning False.
        TipoDato.TipoDatoBng = CType([Enum].Parse(GetType(TiposDatoBNG), Me.ComboTipoBNG.Text), TiposDatoBNG)
        Return bOk
    End Function

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Leer()
    End Sub

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Private Sub Label1_Paint(sender As Object, e As PaintEventArgs) Handles Label1.Paint

    End Sub
End Class
End Namespace
