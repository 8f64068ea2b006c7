' Fills a dynamic menu with one checkable item per query object and toggles that object's
' visibility when the item is clicked. After each click it reloads the grid with its current
' query. Both the check state shown and the flags changed depend on whether the grid is maximized.
Imports Sydadex.UI.EditorAplicaciones

Namespace EditorAplicaciones
    Partial Friend Class mnuMostrarOcultarColumnas
        Inherits mnuDinamico
        Public Property Drill As String
        Private ucdgc As ucDataGridColumn
        Public Sub New(uc As ucDataGridColumn)
            MyBase.New(uc)
            ucdgc = uc
        End Sub
        Public Function Grid() As ucDataGrid
            Return ucdgc.DataGrid
        End Function
        Public Overrides Sub CargarSubmenus()
            For Each c As BI.Consultas.ObjetoConsulta In ObjetoConsulta.ObjetosConsulta()
                Dim m As New ToolStripMenuItem(c.Nombre)
                If Grid.Maximizado Then
                    m.Checked = (c.Visible Or c.VisibleMaximizado)
                Else
                    m.Checked = c.Visible
                End If
                m.Tag = c
                mnuPadre.DropDownItems.Add(m)
                AddHandler m.Click, AddressOf Columna_Click
            Next
        End Sub

        Sub Columna_Click(sender As Object, e As EventArgs)
            Dim oc As BI.Consultas.ObjetoConsulta = CType(sender, ToolStripMenuItem).Tag
            If Grid.Maximizado Then
                ' In maximized view, clicking a checked item clears both flags. Clicking an
                ' unchecked item sets only VisibleMaximizado and leaves Visible false.
                oc.VisibleMaximizado = Not (oc.Visible Or oc.VisibleMaximizado)
                If oc.VisibleMaximizado = False Then
                    oc.Visible = False
                End If
            Else
                ' Outside maximized view, both flags end up equal to the toggled Visible.
                oc.Visible = Not (oc.Visible)
                oc.VisibleMaximizado = oc.Visible
            End If
            HideContextMenu()
            Grid.Actualizar(Grid.Query)
        End Sub
    End Class

End Namespace
