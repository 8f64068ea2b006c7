' Shows and edits the single Campo passed to the constructor. On load, Leer copies its values into
' the controls, and Aceptar writes the controls back into that same object. The TipoDato property
' keeps the chosen data type and its read-only text in step. The LOV button first saves the form
' into Campo, then asks it to rebuild its list of values and rebinds the list control.
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun


Namespace Catalogos
<attBingoForm(TiposBase.Campo, "Campo", "A continuación se muestran la definición de este campo de la tabla.", FormBorderStyle.Fixed3D)>
Friend Class FrmCampo
    Implements IBingoForm

    ''' <summary>
    ''' Shared by Leer, Aceptar and the LOV code; Aceptar writes straight into this object rather
    ''' than a copy.
    ''' </summary>
    Dim Campo As Campo

    Sub New(ByVal miCampo As Campo)
        MyBase.New()
        Me.Campo = miCampo
        InitializeComponent()
    End Sub

    Private Sub frmTabla_Load(sender As Object, e As EventArgs) Handles Me.Load
        Leer()
    End Sub

    Public Sub Leer()
        txtNombre.Text = Campo.Nombre
        txtNombreTabla.Text = Campo.Tabla.NombreTabla
        txtLongitud.Text = Campo.CharLongitud
        txtPrecision.Text = Campo.Precision
        txtEscala.Text = Campo.Escala
        ' Assigned through the property so the setter also fills txtTipoDato with "Tecnologia -
        ' Nombre".
        Me.TipoDato = Campo.TipoDato
        chkID.Checked = Campo.EsPK
        chkDescripción.Checked = Campo.EsDescripcion
        chkCodigo.Checked = Campo.EsCodigo
        chkIndicador.Checked = Campo.EsIndicador
        ' The enum type is taken from the field's current value, and that value is preselected.
        Comun.UIHelpers.CargarComboEnum(cboFunAgr, Campo.TipoAgregacion.GetType, Campo.TipoAgregacion)
        LOVList.Enabled = Campo.LovActualizado
        ActualizarListaLOV()
    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Dim Resultado As Boolean = True

        Campo.Nombre = txtNombre.Text
        Campo.Precision = txtPrecision.Text
        Campo.CharLongitud = txtLongitud.Text
        Campo.Escala = txtEscala.Text
        Campo.TipoDato = TipoDato

        Campo.EsPK = chkID.Checked
        Campo.EsDescripcion = chkDescripción.Checked
        Campo.EsCodigo = chkCodigo.Checked
        Campo.EsIndicador = chkIndicador.Checked
        ' Parses the combo text back by member name, so the combo must only hold names of that
        ' same enum.
        Campo.TipoAgregacion = [Enum].Parse(Campo.TipoAgregacion.GetType, cboFunAgr.Text)

        Return Resultado
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub

    Friend Property TipoDato As TipoDato
        Get
            Return _TipoDato
        End Get
        Set(value As TipoDato)
            _TipoDato = value
            ' Tests the value just stored, so a Nothing type clears the text box.
            If Me.TipoDato() Is Nothing Then
                txtTipoDato.Text = ""
            Else
                txtTipoDato.Text = value.Tecnologia.Nombre & " - " & value.Nombre
            End If
        End Set
    End Property
    Private _TipoDato As TipoDato

    Private Sub btnActualizarLOV_Click(sender As Object, e As EventArgs) Handles btnActualizarLOV.Click
        chkLOV.Checked = True
        ' Saves pending edits into Campo first so ActualizarLOV works on what the form shows.
        Aceptar()
        Dim Resultado As Sydadex.Framework.General.SydadexMensaje = Campo.ActualizarLOV
        ' Informational results are not shown; any other message is displayed.
        If Not Resultado.EsInfo Then
            Comun.Box.Mensaje(Resultado)
        End If
        ActualizarListaLOV()
    End Sub

    Public Sub ActualizarListaLOV()
        LOVList.Enabled = Campo.LovActualizado
        ' When the list is not up to date, the previous DataSource stays bound but the control is
        ' disabled.
        If Campo.LovActualizado Then
            LOVList.DataSource = Campo.LOV
        End If
    End Sub
End Class
End Namespace
