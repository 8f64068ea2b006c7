' Builds the menu that swaps a query column's object for another. It offers siblings of the
' current object of the same kind, then the full catalog. Choosing one assigns it to the column
' and refreshes the structure. Unlike mnuExplorar, no filter is added.
Imports TreeGridView.Modelo
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio

Namespace EditorAplicaciones
''' <summary>
''' Menú contextual para sustituir un objeto de la consulta por otro
''' </summary>
''' <remarks></remarks>
Class mnuSustituir
    Inherits mnuDinamico


    Sub New(ByVal uc As ucDataGridColumn)
        MyBase.New(uc)
        TituloFormularioSeleccionar = "Seleccione el objeto que quiere incluir en esta consulta sustituyendo al anterior."
    End Sub

    Public Overrides Sub CargarSubmenus()
        mnuPadre.DropDownItems.Add(mnuSeleccionar)
        If ObjetoConsulta.Objeto IsNot Nothing Then
            mnuPadre.DropDownItems.Add(New ToolStripSeparator)
            Dim actual As Objeto = ObjetoConsulta.Objeto
            With actual
                Dim objs As IEnumerable(Of Objeto)
                If .ObjetoPadre IsNot Nothing Then
                    objs = .ObjetoPadre.SubObjetos
                Else
                    objs = .Objetos.SubObjetos
                End If
                For Each o As Objeto In objs
                    ' Hidden siblings are skipped. Because And binds tighter than Or, only
                    ' dimensions are offered for a dimension and only indicators for an indicator.
                    If Not o.Oculto AndAlso (o.EsDimension And .EsDimension() Or o.EsIndicador And .EsIndicador) Then
                        Dim mnu As New ToolStripMenuItem(o.Nombre)
                        mnu.Checked = o Is actual
                        mnu.Tag = o
                        mnu.Image = o.Ico16
                        mnuPadre.DropDownItems.Add(mnu)
                        AddHandler mnu.Click, AddressOf Objeto_Click
                    End If

                Next
            End With

        End If
        mnuPadre.DropDownItems.Add(New ToolStripSeparator)
        CargarCatalogo()
    End Sub
    Protected Overrides Sub ObjetoSeleccionado(o As Objeto)
        ' Filter objects and the object already in place are rejected. And evaluates both
        ' operands, so o is expected to be non-Nothing here.
        If o IsNot ObjetoConsulta.Objeto And Not o.EsFiltro Then
            ObjetoConsulta.Objeto = o
            HideContextMenu()

            ActualizarEstructura()
        End If
    End Sub

End Class
End Namespace
