' Builds the submenu that adds a column to the current query, either from a catalog object or as a
' calculated column. CargarSubmenus fills the parent menu. Choosing a catalog object lands in
' ObjetoSeleccionado, and the calculated entry has its own click handler. Both paths put the new
' column just after the column the menu was opened on, when there is one, and then refresh the
' structure.
Imports TreeGridView.Modelo
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.EditorAplicaciones

Namespace EditorAplicaciones
''' <summary>
''' Menú contextual para añadir columnas a una consulta
''' </summary>
''' <remarks></remarks>
Class mnuAgregarColumna
    Inherits mnuDinamico
    Sub New(ByVal uc As ucDataGridColumn)
        MyBase.New(uc)
        TituloFormularioSeleccionar = "Seleccione la columna que quiere agregar a esta consulta."
    End Sub
    Sub New(ByVal uc As ucPanelBase)
        MyBase.New(uc)
        TituloFormularioSeleccionar = "Seleccione la columna que quiere agregar a esta consulta."
    End Sub
    Dim WithEvents mnuColumnaCalculada As ToolStripMenuItem

    Public Overrides Sub CargarSubmenus()
        mnuPadre.DropDownItems.Add(mnuSeleccionar)
        mnuPadre.DropDownItems.Add(New ToolStripSeparator)
        CargarCatalogo()

        mnuPadre.DropDownItems.Add(New ToolStripSeparator)
        mnuColumnaCalculada = New ToolStripMenuItem("Agregar columna calculada")
        mnuPadre.DropDownItems.Add(mnuColumnaCalculada)
    End Sub
    ''' <summary>
    ''' Folders and filter objects are ignored, so only plain objects become columns; for those the
    ''' menu stays open and nothing is refreshed.
    ''' </summary>
    Protected Overrides Sub ObjetoSeleccionado(o As Objeto)
        If o IsNot Nothing AndAlso Not o.EsCarpeta Then
            If Not o.EsFiltro Then
                Dim oc As ObjetoConsulta = Consulta.ObjetosConsulta.NuevoObjetoConsulta(o)
                If ObjetoConsulta() IsNot Nothing Then
                    oc.MoverDespuesDe(ObjetoConsulta())
                End If
                HideContextMenu()
                ActualizarEstructura()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The calculated column is created before its property dialog opens so the dialog can edit it.
    ''' If the dialog is cancelled (AbrirPropiedades returns False), the element is removed again
    ''' and the query is as before.
    ''' </summary>
    Private Sub mnuColumnaCalculada_Click(sender As Object, e As EventArgs) Handles mnuColumnaCalculada.Click
        Dim oc As ObjetoConsulta = Consulta.ObjetosConsulta.NuevoObjetoConsulta()
        oc.AutoNombre = False
        oc.EsFormula = True
        oc.Nombre = ""
        If ObjetoConsulta() IsNot Nothing Then
            oc.MoverDespuesDe(ObjetoConsulta())
        End If
        If oc.UI.AbrirPropiedades Then
            ActualizarEstructura()
        Else
            oc.EliminaElemento()
        End If
    End Sub

End Class
End Namespace
