' Edits a panel's auto-name flag, name and description: the constructor keeps the panel, Load
' copies its values into the controls, and Aceptar writes them back, so the panel changes only
' when Aceptar runs.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.UI.Comun

Namespace Aplicaciones
<attBingoForm(Sydadex.BI.Core.TiposBase.Panel, "Panel grupo", "Un panel muestra información obtenida de un catálogo. Defina las características de este panel.")> _
Friend Class FrmPanelGrupo
    Implements IBingoForm

    Private PanelGrupo As BI.Aplicaciones.Panel
    Public Sub New(ByVal miPanelGrupo As BI.Aplicaciones.Panel)
        ' Rejects Nothing up front, since Load and Aceptar use the panel without checks.
        If miPanelGrupo Is Nothing Then
            Throw New ArgumentNullException("miPanelGrupo")
        End If
        PanelGrupo = miPanelGrupo
        InitializeComponent()
    End Sub

    Private Sub frmPanelGrupo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        chkAutonombre.Checked = PanelGrupo.Autonombre
        txtNombre.Text = PanelGrupo.Nombre
        txtDescripcion.Text = PanelGrupo.Descripcion
    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        With PanelGrupo
            .Autonombre = chkAutonombre.Checked
            .Descripcion = txtDescripcion.Text
            .Nombre = txtNombre.Text
        End With
        ' Always reports success because no field is validated.
        Return True
    End Function
    ''' <summary>
    ''' Nothing to undo here, because edits live only in the controls until Aceptar.
    ''' </summary>
    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub

    Private Sub chkAutonombre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutonombre.CheckedChanged
        ' Locks the name box while auto-naming is on. Setting Checked in Load also raises this
        ' event when the value changes, so the box's starting state follows the panel.
        txtNombre.Enabled = Not chkAutonombre.Checked
    End Sub
End Class
End Namespace
