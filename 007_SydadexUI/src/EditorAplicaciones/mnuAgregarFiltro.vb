' Builds the filter submenu for a query column or for a panel. Depending on state it offers to
' filter by the clicked cell value (Drill), to filter by the whole column, to pick an object from
' the catalog, to open the filter manager and to hide or show the panel's filter icon. Each query
' action adds to or edits Consulta.FiltrosConsulta and then calls ActualizarEstructura. The icon
' toggle instead refreshes the panel's filter toolbar.
Imports TreeGridView.Modelo
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.EditorAplicaciones

Namespace EditorAplicaciones
''' <summary>
''' Menú contextual para añadir filtros a una consulta.
''' </summary>
''' <remarks></remarks>
Class mnuAgregarFiltro
    Inherits mnuDinamico
    ''' <summary>
    ''' Always True when built from a grid column; the panel constructor takes it from the caller.
    ''' It decides whether the filter manager item appears.
    ''' </summary>
    Dim MostrarAdministradorFiltros As Boolean

    Sub New(ByVal uc As ucDataGridColumn)
        MyBase.New(uc)
        TituloFormularioSeleccionar = "Seleccione el objeto que quiere filtrar."
        MostrarAdministradorFiltros = True
    End Sub
    ''' <summary>
    ''' Only the panel constructor sets this. When the menu belongs to a grid column, PanelBase
    ''' returns Nothing and the panel-only item is skipped.
    ''' </summary>
    Dim ucPanel As ucPanelBase = Nothing
    Function PanelBase() As Sydadex.BI.Aplicaciones.Panel
        If ucPanel IsNot Nothing Then
            Return ucPanel.PanelBase
        Else
            Return Nothing
        End If
    End Function

    Sub New(ByVal uc As ucPanelBase, MostrarAdmin As Boolean)
        MyBase.New(uc)
        ucPanel = uc
        TituloFormularioSeleccionar = "Seleccione el objeto que quiere filtrar."
        MostrarAdministradorFiltros = MostrarAdmin
    End Sub


    Dim WithEvents mnuEstaCelda As ToolStripMenuItem
    Dim WithEvents mnuEstaColumna As ToolStripMenuItem
    Dim WithEvents mnuAdministrador As ToolStripMenuItem
    Dim WithEvents mnuOcultarMostrarIcono As ToolStripMenuItem
    Public Property Drill As String
    Public Overrides Sub CargarSubmenus()
        ' The cell and column items need a column context. Without ObjetoConsulta the menu starts
        ' at the selector item.
        If ObjetoConsulta IsNot Nothing Then
            ' An empty Drill means there is no cell value to filter by, so the cell item is left
            ' out.
            If Drill <> String.Empty Then
                mnuEstaCelda = New ToolStripMenuItem("Filtrar " & Drill)
                mnuPadre.DropDownItems.Add(mnuEstaCelda)
            End If

            mnuEstaColumna = New ToolStripMenuItem("Filtrar esta columna")
            mnuEstaColumna.Image = ObjetoConsulta.Ico16

            mnuPadre.DropDownItems.Add(mnuEstaColumna)
        End If
        mnuPadre.DropDownItems.Add(mnuSeleccionar)

        If MostrarAdministradorFiltros Then
            mnuAdministrador = New ToolStripMenuItem("Administrador de filtros")

            mnuAdministrador.Image = Sydadex.BI.Repositorio.Repo.IcoFiltro16

            mnuPadre.DropDownItems.Add(mnuAdministrador)
        End If
        mnuPadre.DropDownItems.Add(New ToolStripSeparator)
        CargarCatalogoSinIndicadores()
        ' The hide/show item appears only for a panel whose filter icon is already hidden or whose
        ' main query has filters. A hidden icon therefore always leaves a way to show it again.
        If (PanelBase IsNot Nothing AndAlso (PanelBase.OcultarIconoFiltros Or PanelBase.ConsultaPrincipal.FiltrosConsulta.TieneHijos)) Then
            mnuPadre.DropDownItems.Add(New ToolStripSeparator)
            mnuOcultarMostrarIcono = New ToolStripMenuItem("Ocultar filtros")
            mnuOcultarMostrarIcono.Checked = PanelBase.OcultarIconoFiltros
            mnuPadre.DropDownItems.Add(mnuOcultarMostrarIcono)
        End If
    End Sub
    ''' <summary>
    ''' Every new filter starts with the En operator. A filter object is attached directly as a
    ''' non-exploration filter. Any other object becomes an exploration filter whose dialog opens at
    ''' once, and cancelling that dialog removes the filter again.
    ''' </summary>
    Protected Overrides Sub ObjetoSeleccionado(o As Objeto)
        If o IsNot Nothing AndAlso Not o.EsCarpeta Then
            With Consulta.FiltrosConsulta.NuevoFiltro()
                .TipoOperador = TiposOperador.En
                If o.EsFiltro Then
                    .ObjetoFiltrado = o
                    .FiltroExploracion = False
                Else
                    .ObjetoFiltrado = o
                    .FiltroExploracion = True
                    If Not .UI.AbrirPropiedades Then
                        .EliminaElemento()
                    End If
                End If
            End With
            HideContextMenu()
            ActualizarEstructura()
        End If
    End Sub

    Private Sub mnuEstaColumna_Click(sender As Object, e As EventArgs) Handles mnuEstaColumna.Click
        ' A dimension column is filtered by its underlying object through the same path as a
        ' catalog choice. Other columns get a TotalColumna filter tied to the column itself, which
        ' is removed if its dialog is cancelled.
        If ObjetoConsulta.Objeto IsNot Nothing AndAlso ObjetoConsulta.EsDimension Then
            ObjetoSeleccionado(ObjetoConsulta.Objeto)
            Exit Sub
        End If
        With Consulta.FiltrosConsulta.NuevoFiltro()
            .TipoOperador = TiposOperador.TotalColumna
            .ObjetoConsultaFiltrado = ObjetoConsulta()
            If Not .UI.AbrirPropiedades Then
                .EliminaElemento()
            End If
        End With
        HideContextMenu()

        ActualizarEstructura()
    End Sub


    ''' <summary>
    ''' The structure is refreshed only when the manager dialog returns True.
    ''' </summary>
    Private Sub mnuAdministrador_Click(sender As Object, e As EventArgs) Handles mnuAdministrador.Click
        If Consulta.FiltrosConsulta.UI.AbrirPropiedades Then
            ActualizarEstructura()
        End If
    End Sub

    ''' <summary>
    ''' Adds an exploration filter "column object = clicked value" with the Drill text (read through
    ''' its backing field _Drill) as the value. No dialog is shown, so the filter is added as is.
    ''' </summary>
    Private Sub mnuEstaCelda_Click(sender As Object, e As EventArgs) Handles mnuEstaCelda.Click
        Dim filtros As FiltrosConsultas = ObjetoConsulta().Consulta.FiltrosConsulta
        With filtros.NuevoFiltroConsulta(filtros)
            .FiltroExploracion = True
            .ObjetoFiltrado = ObjetoConsulta.Objeto
            .TipoOperador = TiposOperador.Igual
            .Texto = _Drill
        End With
        ActualizarEstructura()
    End Sub

    ''' <summary>
    ''' Flips the panel flag and redraws the filter toolbar. The query is not touched, so only the
    ''' toolbar is refreshed.
    ''' </summary>
    Private Sub mnuOcultarMostrarIcono_Click(sender As Object, e As EventArgs) Handles mnuOcultarMostrarIcono.Click
        If PanelBase IsNot Nothing Then
            PanelBase.OcultarIconoFiltros = Not PanelBase.OcultarIconoFiltros
            ucPanel.ToolStripFiltros.Actualizar()
        End If
    End Sub
End Class
End Namespace
