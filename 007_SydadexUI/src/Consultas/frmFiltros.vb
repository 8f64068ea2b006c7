' Dialog that shows a set of query filters in a tree view and edits the parent query's post-query
' filter flag and formula. The constructor builds the tree and loads the post-query settings from
' the parent query, or disables that group when there is no parent. Aceptar writes the settings
' back. The formula button opens a formula editor and then rereads the formula from the parent
' query.
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Core

Namespace Consultas
<attBingoForm(TiposBase.FiltrosConsultas, "Administración de filtros", "Desde este formulario puede modificar, crear o eliminar los filtros existentes sobre esta consulta.", FormBorderStyle.Sizable, MsgBoxStyle.OkCancel)>
Friend Class FrmFiltros
    Implements IBingoForm

    Private Filtros As BI.Consultas.FiltrosConsultas
    Private tv As Controles.BingoTreeView

    Sub New(ByVal fs As BI.Consultas.FiltrosConsultas)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        Filtros = fs

        tv = New Controles.BingoTreeView(Filtros, TiposBase.FiltrosConsultasNodo)
        tv.AllowDrop = True

        panelFiltros.Panel.Controls.Add(tv)
        tv.Dock = DockStyle.Fill

        tv.ExpandAll()

        If Not Filtros.ConsultaPadre() Is Nothing Then
            ' Assigning through the property, not the check box, also enables or disables the
            ' formula box and button.
            TieneFiltroPostconsulta = Filtros.ConsultaPadre.TieneFiltroPostconsulta
            txtFormula.Text = Filtros.ConsultaPadre.FormulaPostconsultaHumana
        Else
            grpPostconsulta.Enabled = False
        End If

        fs.ActualizarIconos()
    End Sub

    Public Function Aceptar() As Boolean Implements UI.Comun.IBingoForm.Aceptar
        If Not Filtros.ConsultaPadre Is Nothing Then
            ' The flag is stored as true only when the box is checked and the formula is not
            ' blank; a checked box with "   " stores False.
            Filtros.ConsultaPadre.TieneFiltroPostconsulta = TieneFiltroPostconsulta And txtFormula.Text.Trim <> ""
            ' The text is saved even when the flag ends up false.
            Filtros.ConsultaPadre.FormulaPostconsultaHumana = txtFormula.Text
        End If

        Return True
    End Function

    Public Sub Cancelar() Implements UI.Comun.IBingoForm.Cancelar

    End Sub

    Public Property TieneFiltroPostconsulta As Boolean
        Get
            Return chkPostConsulta.Checked
        End Get
        Set(value As Boolean)
            ' Keeps the formula controls enabled only while post-query filtering is checked.
            chkPostConsulta.Checked = value
            txtFormula.Enabled = value
            btnFormula.Enabled = value
        End Set
    End Property

    Private Sub chkPostConsulta_CheckedChanged(sender As Object, e As EventArgs) Handles chkPostConsulta.CheckedChanged
        ' Routes user clicks through the setter. Assigning the same Checked value does not raise
        ' the event again, so this does not loop.
        TieneFiltroPostconsulta = chkPostConsulta.Checked
    End Sub

    Private Sub btnFormula_Click(sender As Object, e As EventArgs) Handles btnFormula.Click
        Using frm As New FrmFormula(Filtros.ConsultaPadre)

            ' Only a confirmed editor refreshes the text box from the parent query.
            If FrmBasico.Abrir(frm, Filtros.ConsultaPadre) Then
                txtFormula.Text = Filtros.ConsultaPadre.FormulaPostconsultaHumana
            End If

        End Using
    End Sub
End Class
End Namespace
