Imports Sydadex.BI.Consultas
Imports Sydadex.UI.Comun

Namespace EditorAplicaciones
''' <summary>Botón de la barra ad hoc de un panel: abre su informe ad hoc.</summary>
Friend Class ucToolStripAdHocButton
    Inherits ToolStripButton

    Public ReadOnly Property Informe As BI.Aplicaciones.Informe

    Public Sub New(ByVal miToolStrip As ucToolStripAdHocs, ByVal miInforme As BI.Aplicaciones.Informe)
        ' The button takes its text and icon from the report, and its tooltip shows the report's
        ' description.
        MyBase.New(miInforme.Nombre, miInforme.Ico16ConFondoTransparente)
        _Informe = miInforme
        ToolTipText = miInforme.Descripcion
    End Sub

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        ' Each click opens the ad hoc report in a new modal 900x600 window. Using disposes the
        ' window, and with it the frmInformeAdHoc inside, once the dialog closes.
        Using f As New Form With {.Text = Informe.Nombre, .Size = New Size(900, 600), .StartPosition = FormStartPosition.CenterScreen}
            f.Controls.Add(New frmInformeAdHoc(Informe) With {.Dock = DockStyle.Fill})
            f.ShowDialog()
        End Using
    End Sub
End Class

''' <summary>Botón de la barra de filtros de un panel que muestra un filtro de exploración; abre sus propiedades.</summary>
Friend Class ucToolFiltroExploracion
    Inherits ToolStripButton

    Private ReadOnly ToolStrip As ucToolStripFiltros
    Public ReadOnly Property Filtro As FiltroConsulta

    Public Sub New(ByVal miToolStrip As ucToolStripFiltros, ByVal miFiltro As FiltroConsulta)
        ' Every filter button uses the same shared filter icon; only the text and tooltip come
        ' from the filter.
        MyBase.New(miFiltro.Nombre, BI.Repositorio.Repo.IcoFiltro16)
        ToolStrip = miToolStrip
        _Filtro = miFiltro
        ToolTipText = miFiltro.Descripcion
    End Sub

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        ' Nothing happens unless AbrirPropiedades returns True. Then the panel and, recursively,
        ' the panels depending on it are marked stale before ActualizarQueriesPendientes runs; in
        ' the other order there would be nothing pending to re-run.
        If Filtro.UI.AbrirPropiedades Then
            ToolStrip.ucPanelBase.DesactualizarQuery()
            ToolStrip.ucPanelBase.DesactualizarHijos()
            ToolStrip.Actualizar()
            ToolStrip.ucPanelBase.ucInforme.ActualizarQueriesPendientes()
        End If
    End Sub
End Class
End Namespace
