' Builds the drill-down menu for a column. It lists sibling objects of the same kind and then the
' catalog without indicators, and choosing one replaces the column's object. Before the swap it
' records the old object and the clicked value (Drill) as an exploration filter, so the result
' stays restricted to the member being explored.
Imports TreeGridView.Modelo
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Consultas

Namespace EditorAplicaciones
''' <summary>
''' Menú contextual para explorar una dimensión
''' </summary>
''' <remarks></remarks>
Class mnuExplorar
    Inherits mnuDinamico


    Sub New(ByVal uc As ucDataGridColumn)
        MyBase.New(uc)
        TituloFormularioSeleccionar = "Seleccione el objeto que quiere incluir en esta consulta sustituyendo al anterior."
    End Sub
    Public Property Drill As String

    Public Overrides Sub CargarSubmenus()
        mnuPadre.DropDownItems.Add(mnuSeleccionar)
        ' Siblings come from the parent object, or from the top-level collection when there is no
        ' parent. The current object is listed among them and shown checked.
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
                    ' And binds tighter than Or, so this reads (dimension and dimension) or
                    ' (indicator and indicator). Unlike mnuSustituir, hidden objects are listed
                    ' too.
                    If o.EsDimension And .EsDimension() Or o.EsIndicador And .EsIndicador() Then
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
        CargarCatalogoSinIndicadores()
    End Sub
    Protected Overrides Sub ObjetoSeleccionado(o As Objeto)
        ' Nothing happens when the current object is picked again or when there is no column.
        If o IsNot Nothing AndAlso o IsNot ObjetoConsulta.Objeto AndAlso ObjetoConsulta() IsNot Nothing Then
            'Añadir el objeto también como filtro de exploración
            Dim filtros As FiltrosConsultas = ObjetoConsulta.Consulta.FiltrosConsulta
            With ObjetoConsulta.Consulta.FiltrosConsulta.NuevoFiltroConsulta(filtros)
                ' The filter references the column and filters its old object, so it must be built
                ' before Objeto is reassigned below. Example: a Region column clicked on "North"
                ' gets Region = North as a filter, then shows the new object.
                .UndoObjetoConsulta = ObjetoConsulta()
                .ObjetoFiltrado = ObjetoConsulta.Objeto
                .TipoOperador = TiposOperador.Igual
                .FiltroExploracion = True
                .Texto = Drill
            End With
            ObjetoConsulta.Objeto = o
            HideContextMenu()

            ActualizarEstructura()
        End If
    End Sub

End Class
End Namespace
