' Edits an Informe's name, description, catalog, auto-refresh flag and frozen flag. The
' constructor loads these values and hides controls depending on whether the report is a folder
' and whether its repository is local. The catalog picker updates the selection. Aceptar checks
' the name against the report's siblings before writing everything back and calling
' ActualizarCongelacion.
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports System.Windows.Forms

Namespace Aplicaciones
<attBingoForm(TiposBase.Informe, "Informe", "Un informe está formado por un conjunto de paneles con información. Defina las características globales de este informe.")>
Friend Class ucTabInforme
    Implements IBingoForm

    Sub New(ByVal MiInforme As Informe)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Informe = MiInforme
        Me.txtNombre.Text = Informe.Nombre
        Me.txtDescripcion.Text = Informe.Descripcion
        ' Informe must be assigned before this line, because the setter reads
        ' Informe.AplicacionEfectiva when the catalog is Nothing.
        Me.CatalogoSeleccionado = Informe.Catalogo
        Me.chkActualizarAuto.Checked = MiInforme.ActualizarAutomaticamente
        ' For folders the checkbox is hidden, but Aceptar still writes its checked state back.
        Me.chkActualizarAuto.Visible = Not MiInforme.EsCarpeta

        Me.chkCongelado.Checked = Informe.Congelado
        ' Local repositories get no freeze controls. Otherwise the warning icon shows whenever the
        ' parent folder is frozen.
        If (Informe.Repo.EsLocal = True) = True Then
            Me.chkCongelado.Visible = False
            Me.icoWarningCongelado.Visible = False
        Else
            Dim Ayuda As New ToolTip()
            ' Ties the tooltip's lifetime to this control, since nothing else holds a reference to
            ' it.
            AddHandler Me.Disposed, Sub(s, ev) Ayuda.Dispose()
            Ayuda.SetToolTip(Me.icoWarningCongelado, "Esté informe está congelado porque se encuentra en una carpeta congelada. No se guardarán los cambios.")
            Me.icoWarningCongelado.Visible = Informe.Padre.EstaCongelado
        End If

    End Sub

    Public Informe As Informe

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Aceptar = True

        For Each Irm As Informe In Informe.Hermanos
            ' The identity test with Is skips the report itself, so keeping its current name
            ' passes.
            If Not Irm Is Informe And Irm.Nombre = Me.txtNombre.Text Then
                MensajeExclamativo("Ya existe un informe con este mismo nombre.")
                Aceptar = False
            End If
        Next

        If Aceptar = True Then
            Informe.Descripcion = Me.txtDescripcion.Text
            Informe.Nombre = Me.txtNombre.Text
            Informe.Catalogo = CatalogoSeleccionado
            Informe.ActualizarAutomaticamente = Me.chkActualizarAuto.Checked
            Informe.Congelado = Me.chkCongelado.Checked
            ' This call runs after Congelado is assigned, so it sees the new value.
            Informe.ActualizarCongelacion()
        End If

        Return Aceptar
    End Function

    Dim _CatalogoSeleccionado As Catalogo
    Property CatalogoSeleccionado As Catalogo
        Get
            Return _CatalogoSeleccionado
        End Get
        Set(value As Catalogo)
            _CatalogoSeleccionado = value

            If value IsNot Nothing Then
                txtCatalogo.Text = value.Nombre
            ElseIf Informe.AplicacionEfectiva.Catalogo IsNot Nothing Then
                txtCatalogo.Text = Informe.AplicacionEfectiva.Catalogo.Nombre + " (predeterminado)"
            Else
                txtCatalogo.Text = ""
            End If
        End Set
    End Property

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Private Sub btnCatalogo_Click(sender As Object, e As EventArgs) Handles btnCatalogo.Click
        ' The picker receives the effective application rather than the report itself.
        Using dlgCatalogo As New ucSeleccionarCatalogo(Informe.AplicacionEfectiva, Me.CatalogoSeleccionado)
            If FrmBasico.Abrir(dlgCatalogo) Then
                Me.CatalogoSeleccionado = dlgCatalogo.CatalogoSeleccionado
            End If
        End Using
    End Sub
End Class
End Namespace
