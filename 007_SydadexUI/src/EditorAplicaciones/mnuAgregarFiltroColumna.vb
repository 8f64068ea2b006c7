' Builds the menu for filters that belong to a single query column rather than to the whole query.
' Chosen objects become filters in the column's own FiltrosConsulta, and the manager item opens
' the column's filter dialog. Both paths then refresh the structure.
Imports TreeGridView.Modelo
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.EditorAplicaciones

Namespace EditorAplicaciones
Class mnuAgregarFiltroColumna
    Inherits mnuDinamico


    Sub New(ByVal uc As ucDataGridColumn)
        MyBase.New(uc)
        TituloFormularioSeleccionar = "Seleccione el objeto que quiere filtrar."
    End Sub


    Dim WithEvents mnuAdministrador As ToolStripMenuItem

    Public Overrides Sub CargarSubmenus()
        mnuAdministrador = New ToolStripMenuItem("Administrador de filtros de columna")

        mnuAdministrador.Image = Sydadex.BI.Repositorio.Repo.IcoFiltro16

        mnuPadre.DropDownItems.Add(mnuSeleccionar)
        mnuPadre.DropDownItems.Add(mnuAdministrador)
        mnuPadre.DropDownItems.Add(New ToolStripSeparator)
        CargarCatalogoSinIndicadores()
    End Sub
    ''' <summary>
    ''' A filter object is attached as it is. Any other object opens the new filter's property
    ''' dialog before the menu is hidden.
    ''' </summary>
    Protected Overrides Sub ObjetoSeleccionado(o As Objeto)
        If o IsNot Nothing AndAlso Not o.EsCarpeta Then
            With ObjetoConsulta.FiltrosConsulta.NuevoFiltro()
                If o.EsFiltro Then
                    .ObjetoFiltrado = o
                Else
                    .ObjetoFiltrado = o
                    .UI.AbrirPropiedades()
                End If
            End With
            HideContextMenu()
            ActualizarEstructura()
        End If
    End Sub

    Private Sub mnuAdministrador_Click(sender As Object, e As EventArgs) Handles mnuAdministrador.Click
        ' The cast to UIObjetoConsulta gives access to AbrirPropiedadesFiltro. The structure is
        ' refreshed whatever the dialog returns.
        CType(ObjetoConsulta.UI, Consultas.UIObjetoConsulta).AbrirPropiedadesFiltro()
        ActualizarEstructura()
    End Sub
End Class
End Namespace
