' Shows a query result as an editable grid inside a report panel and turns grid gestures into
' changes to the panel's main query. Actualizar rebuilds the columns and binds the query's
' DataTable view. Mouse, sort, reorder, resize and drag-and-drop handlers then write back into the
' query objects, orderings and filters and raise EstructuraCambiada so the owner can re-run the
' query. The selection is mirrored both ways between grid rows and the TareaQuery. The
' actualizando and Copiando flags stop grid events that the code itself triggers from being
' treated as user actions.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Catalogos
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports ApplicationAspect.Controls


Namespace EditorAplicaciones
Partial Friend Class ucDataGrid
    Implements IControlPanelBase


    ''' <summary>
    ''' Interface events for the owning panel. Dependency drag events pass the raw mouse or drag
    ''' arguments through, and SeleccionCambiada fires only when the set of selected query rows
    ''' really changes.
    ''' </summary>
    Event DragOverDependencia(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Implements IControlPanelBase.DragOverDependencia
    Event BeginDragDependencia(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Implements IControlPanelBase.BeginDragDependencia
    Event DropDependencia(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Implements IControlPanelBase.DropDependencia
    Event EstructuraCambiada(ByVal sender As Object) Implements IControlPanelBase.EstructuraCambiada
    Event Pintando(ByVal sender As Object) Implements IControlPanelBase.Pintando
    Event SeleccionCambiada(ByVal sender As Object) Implements IControlPanelBase.SeleccionCambiada
    ''' <summary>
    ''' Created in the constructor from this control and the panel's report, after PanelBase has
    ''' been assigned.
    ''' </summary>
    Dim Acciones As Comun.AutoAcciones


    ''' <summary>
    ''' Row numbers from the last reported selection, compared in SelectionChanged so
    ''' SeleccionCambiada is not raised twice for the same set.
    ''' </summary>
    Dim UltimasFilasSeleccinadas As New List(Of Integer)
    Dim PosibleDragDrop As Boolean = False ' Neceario Para Saber si comenzo el dragDrop sobre la cabecera
    Dim PosicionMenu As Point
    Friend Query As TareaQuery
    Public frmPropiedades As FrmPropiedades
    WithEvents PanelBase As Panel
    Friend WithEvents DataGridView1 As HierarchicalDataGridView
    ''' <summary>
    ''' Wrappers for the columns built by Actualizar, searched by BuscaucDatagridColum to map a grid
    ''' column back to its query object.
    ''' </summary>
    Dim ListaColumnas As New List(Of ucDataGridColumn)
    ''' <summary>
    ''' True while Actualizar or a programmatic sort rebinds the grid, so the selection and width
    ''' handlers ignore the events this causes.
    ''' </summary>
    Dim actualizando As Boolean
    ''' <summary>
    ''' True while Copiar selects every row for the copy, so SelectionChanged does not overwrite the
    ''' query's own selection.
    ''' </summary>
    Dim Copiando As Boolean = False
    ''' <summary>
    ''' Set after a multi-row edit so the next DataBindingComplete re-assigns the WithEvents grid
    ''' field before restyling and reselecting rows.
    ''' </summary>
    Dim pdteRecalculo As Boolean

    ''' <summary>
    ''' The grid is created and added before InitializeComponent runs, and PanelBase must be set
    ''' before AutoAcciones is built because it reads the panel's report.
    ''' </summary>
    Sub New(pb As Panel)
        DataGridView1 = New HierarchicalDataGridView
        DataGridView1.StateCommon.Background.Color1 = Color.White
        Me.Controls.Add(DataGridView1)

        PanelBase = pb
        Me.InitializeComponent()
        Acciones = New Comun.AutoAcciones(Me, pb.Informe)
    End Sub
 
    ''' <summary>
    ''' Rebuilds the grid for a freshly executed query: applies the panel's layout options, replaces
    ''' every column, sets the hierarchy keys and binds the DataTable's default view. actualizando
    ''' stays True for the whole rebuild.
    ''' </summary>
    Sub Actualizar(ByVal q As TareaQuery) Implements IControlPanelBase.Actualizar
        actualizando = True
        ListaColumnas.Clear()
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        DataGridView1.RowTemplate.Height = 21
        DataGridView1.AllowUserToResizeRows = False
        DataGridView1.BorderStyle = BorderStyle.None

        DataGridView1.ShowRowErrors = True
        DataGridView1.ShowCellErrors = False
        DataGridView1.BackgroundColor = Color.White
        DataGridView1.RowHeadersVisible = PanelBase.PermitirDataInput

        ' Manual keeps the stored widths, Automatico sizes to all cells, and any other value fills
        ' the grid width.
        If PanelBase.TipoTamanyoColumna = TipoTamanyoColumna.Manual Then
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        ElseIf PanelBase.TipoTamanyoColumna = TipoTamanyoColumna.Automatico Then
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Else
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End If
        ' Adding or deleting rows needs data input to be enabled and the matching insert or delete
        ' permission. A locked panel also blocks column reordering.
        DataGridView1.AllowUserToAddRows = PanelBase.PermitirDataInput And PanelBase.PermitirInsert
        DataGridView1.AllowUserToDeleteRows = PanelBase.PermitirDataInput And PanelBase.PermitirDelete
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToOrderColumns = Not PanelBase.PanelBloqueado

        DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize


        Query = q
        UltimasFilasSeleccinadas.Clear()

        ' Unbinding first stops the old view from driving the grid while its columns are removed
        ' and rebuilt.
        DataGridView1.DataSource = Nothing

        If Query.ObjetosConsulta IsNot Nothing Then
            ' The old wrappers are read from the column Tags before the columns are cleared, so
            ' each wrapper can be disposed after its column has left the grid.
            Dim columnas = (From dc As DataGridViewColumn In DataGridView1.Columns Select CType(dc.Tag, ucDataGridColumn)).ToArray()
            DataGridView1.Columns.Clear()
            For Each c In columnas
                c.Dispose()
            Next

            Dim cons = PanelBase.ConsultaPrincipal
            ' Without pivoting, each query object becomes one column in query order. With
            ' pivoting, the plain dimensions come first, then the indicators once per pivot value.
            If Not cons.EsPivot Then

                For Each n In (cons.ObjetosConsulta)
                    Dim C As New ucDataGridColumn(n, Me)
                    ListaColumnas.Add(C)
                    DataGridView1.Columns.Add(C.Column)
                    C.Column.SortMode = DataGridViewColumnSortMode.Programmatic
                Next
            Else
                'Clavas Seleccion
                For Each n In (cons.ObjetosConsulta)
                    If n.EsDimension And Not n.Pivotar Then
                        Dim C As New ucDataGridColumn(n, Me)
                        ListaColumnas.Add(C)
                        DataGridView1.Columns.Add(C.Column)
                        C.Column.SortMode = DataGridViewColumnSortMode.Programmatic
                    End If
                Next


                ' NP counts pivot values from 1. It picks the field alias and is stored as
                ' NumPivot, while the header text uses the zero-based name. For example, two pivot
                ' values and three indicators give six columns, headed "indicator value".
                Dim NP As Integer = 0
                If q.ColumnasPivotadas IsNot Nothing Then

                    For Each R As DataRowView In q.ColumnasPivotadas
                        NP += 1
                        Dim v = q.NombreColumnaPivotada(NP - 1)


                        For Each n In (cons.ObjetosConsulta)
                            If n.EsIndicador Then


                                Dim C As New ucDataGridColumn(n, Me)
                                C.Column.DataPropertyName = n.CampoAlias(NP)
                                C.Column.HeaderText = n.Nombre & " " & v
                                C.NumPivot = NP
                                ListaColumnas.Add(C)
                                DataGridView1.Columns.Add(C.Column)
                                C.Column.SortMode = DataGridViewColumnSortMode.Programmatic
                            End If
                        Next
                    Next
                End If
            End If
        End If

        ' Hierarchical results link rows through the bi_idxxx and bi_idxxx_padre columns, with
        ' DBNull as the root value. Flat results clear those names so no tree is drawn.
        If Not q.TieneJerarquias Then
            DataGridView1.PrimaryKeyColumnName = ""
            DataGridView1.HierarchicalColumnName = ""
            DataGridView1.RootValue = DBNull.Value
            DataGridView1.DisplayHierarchy = False
        Else
            DataGridView1.DisplayHierarchy = True

            DataGridView1.RootValue = DBNull.Value
            DataGridView1.PrimaryKeyColumnName = "bi_idxxx"
            DataGridView1.HierarchicalColumnName = "bi_idxxx_padre"
        End If

        ' Clearing RowFilter makes the bound view show every row of the table.
        Query.DataTable.DefaultView.RowFilter = ""
        DataGridView1.DataSource = Query.DataTable.DefaultView

        ' Column visibility is refreshed before the tree is expanded, so an expanded hierarchical
        ' result starts fully open.
        If q.TieneJerarquias Then
            PanelBase_MaximizadoCambiado()
            DataGridView1.ExpandAll()
        End If
        actualizando = False
    End Sub

    ''' <summary>
    ''' An empty grid clears the clipboard. With no selected rows, every row is selected only for
    ''' the copy and the selection is cleared afterwards. Otherwise only the selected rows are
    ''' copied.
    ''' </summary>
    Sub Copiar() Implements IControlPanelBase.Copiar
        If DataGridView1.Columns.Count = 0 Then
            My.Computer.Clipboard.Clear()
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            Copiando = True
            DataGridView1.SelectAll()
            CopiarSeleccionEnPortapapeles()
            DataGridView1.ClearSelection()
            Copiando = False
        Else
            CopiarSeleccionEnPortapapeles()
        End If
    End Sub

    Private Sub CopiarSeleccionEnPortapapeles()

        ' Header text is always included, so a pasted block starts with the column names.
        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

        Dim d As DataObject = DataGridView1.GetClipboardContent
        If d IsNot Nothing Then
            Try
                Clipboard.SetDataObject(d)
            Catch ex As Exception
                BoxBI.Mensaje("Error imprevisto al intentar copiar en el portapapeles", ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the filters implied by the current selection for the given dependencies. The result
    ''' is Nothing when no query is bound or when building the filters throws.
    ''' </summary>
    ReadOnly Property ClausulaWhere(ByVal deps As IEnumerable(Of Dependencia)) As IEnumerable(Of FiltroEntrada)
        Get
            If Not Query Is Nothing Then
                Try
                    Return Query.ClausulaWhereSeleccion(deps)
                Catch ex As Exception
                    Return Nothing
                End Try
            Else
                Return Nothing
            End If

        End Get
    End Property

    ''' <summary>
    ''' Linear search by reference over ListaColumnas. It returns Nothing for a column not built by
    ''' Actualizar.
    ''' </summary>
    Private Function BuscaucDatagridColum(ByVal c As DataGridViewColumn) As ucDataGridColumn
        For Each C2 As ucDataGridColumn In ListaColumnas
            If C2.Column Is c Then
                Return C2
            End If
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' Clicking a data cell in a button column opens a value-list window for that column's
    ''' catalogue object, with the cell's current text as the starting value (empty for DBNull). A
    ''' confirmed choice is written into the cell.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            Dim dc As DataGridViewColumn = DataGridView1.Columns(e.ColumnIndex)
            If Not dc Is Nothing Then
                If TypeOf dc Is DataGridViewButtonColumn Then
                    If dc.Tag IsNot Nothing Then
                        Dim oc = CType(dc.Tag, ucDataGridColumn).ObjetoConsulta
                        If oc IsNot Nothing AndAlso Not oc.HaSidoBorrado AndAlso oc.Objeto IsNot Nothing Then
                            Dim r As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
                            If Not r Is Nothing Then
                                Dim c As DataGridViewCell = r.Cells(e.ColumnIndex)
                                Dim efectivo As String = ""
                                If Not c.Value Is DBNull.Value Then
                                    efectivo = c.Value
                                End If

                                Dim f As New frmVentanaLov(oc, efectivo)
                                If Comun.FrmBasico.AbrirSinTitulo(f) Then
                                    ' The unbound placeholder row cannot take a value directly.
                                    ' The current cell is released, a row is added to the
                                    ' DataView, and the grid row bound to it gets the chosen
                                    ' value.
                                    If r.IsNewRow And r.DataBoundItem Is Nothing Then
                                        DataGridView1.CurrentCell = Nothing
                                        Dim rv = CType(DataGridView1.DataSource, DataView).AddNew
                                        Dim rn = (From rr As DataGridViewRow In DataGridView1.Rows Where rr.DataBoundItem Is rv).FirstOrDefault
                                        If Not rn Is Nothing Then
                                            DataGridView1.CurrentCell = rn.Cells(e.ColumnIndex)
                                            DataGridView1.CurrentCell.Value = f.ValorSeleccionado()
                                        End If
                                    Else
                                        c.Value = f.ValorSeleccionado()
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right-click on a data cell of a dimension column drills down on that cell's value, passing
    ''' an empty string for DBNull. Header clicks have a row index of -1 and are skipped.
    ''' </summary>
    Private Sub DataGridView1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right And e.ColumnIndex >= 0 Then
            Dim dc As DataGridViewColumn = DataGridView1.Columns(e.ColumnIndex)
            If Not dc Is Nothing Then
                If dc.Tag IsNot Nothing Then
                    Dim oc = CType(dc.Tag, ucDataGridColumn).ObjetoConsulta
                    If oc IsNot Nothing AndAlso Not oc.HaSidoBorrado AndAlso oc.Objeto IsNot Nothing Then
                        If oc.Objeto.EsDimension Then
                            For Each C As ucDataGridColumn In ListaColumnas
                                If C.Column Is dc And e.RowIndex >= 0 Then
                                    Dim r As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
                                    If Not r Is Nothing Then
                                        Dim celda As DataGridViewCell = r.Cells(e.ColumnIndex)
                                        If celda.Value Is DBNull.Value Then
                                            C.DrillDown("")
                                        Else
                                            C.DrillDown(celda.Value)
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A left double-click on a row that is the query's only selected row clears the selection, so
    ''' double-clicking toggles a single selection off.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left And Not e.RowIndex = -1 Then


            Dim r As DataRowView = CType(DataGridView1.Rows(e.RowIndex).DataBoundItem, DataRowView)
            If r IsNot Nothing Then

                If Query.NumFilasSeleccionadas = 1 And Query.EstaSeleccionada(r.Row) Then ' Si Ya estaba seleccionado
                    DataGridView1.ClearSelection()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the grid's selected rows into the query's selection and raises SeleccionCambiada only
    ''' if the set of row numbers changed. It is skipped while rebuilding or copying, after the
    ''' panel is deleted, and before the control sits on a form.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged

        If Not Me.actualizando And Not Copiando And Not PanelBase.HaSidoBorrado And Not Me.ParentForm Is Nothing Then

            Query.BorrarSeleccion()

            For Each r As DataGridViewRow In DataGridView1.SelectedRows
                If Not r.IsNewRow Then
                    Dim row As DataRowView = DirectCast(r.DataBoundItem, DataRowView)
                    Query.AgregarSeleccion(row)
                Else
                    If Query.FilasSeleccionadas.Count <> 0 Then
                        Query.BorrarSeleccion()
                        DataGridView1.ClearSelection()
                        r.Selected = True
                        Exit Sub
                    End If
                End If
            Next

            ' For example, a last selection of {3,5} and a new one of {5,3} match, so nothing is
            ' raised. A new selection of {3} differs in count, so the snapshot is replaced and the
            ' event fires.
            Dim ok As Boolean = Query.NumFilasSeleccionadas = UltimasFilasSeleccinadas.Count
            If ok Then
                For Each fila As Integer In UltimasFilasSeleccinadas
                    If Not Query.FilasSeleccionadas.Contains(fila) Then
                        ok = False
                        Exit For
                    End If
                Next
            End If

            If Not ok Then
                UltimasFilasSeleccinadas.Clear()
                UltimasFilasSeleccinadas.AddRange(Query.FilasSeleccionadas())
                RaiseEvent SeleccionCambiada(Me)
            End If
        End If

    End Sub

    ''' <summary>
    ''' When a user drags a column header, the query objects are re-sequenced to match the grid. If
    ''' the object at the column's new display index is not that column's object, the first
    ''' displayed column's object moves to the front and each next displayed one goes after the
    ''' previous.
    ''' </summary>
    Private Sub DataGridView1_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DataGridView1.ColumnDisplayIndexChanged
        Dim colC = PanelBase.ConsultaPrincipal.ObjetosConsulta
        Dim col As ObjetoConsulta = DirectCast(e.Column.Tag, ucDataGridColumn).ObjetoConsulta
        If colC.ElementAtOrDefault(e.Column.DisplayIndex) IsNot col Then
            ' GetFirstColumn and GetNextColumn walk the columns in display order. For example, a
            ' displayed order B, A, C puts B first, then A after B, then C after A.
            Dim c = DataGridView1.Columns.GetFirstColumn(DataGridViewElementStates.Displayed)
            col = CType(c.Tag, ucDataGridColumn).ObjetoConsulta
            col.MoverAntesDe(colC.First)
            Dim ant As ObjetoConsulta = col
            While DataGridView1.Columns.GetNextColumn(c, DataGridViewElementStates.Displayed, DataGridViewElementStates.None) IsNot Nothing
                c = DataGridView1.Columns.GetNextColumn(c, DataGridViewElementStates.Displayed, DataGridViewElementStates.None)
                col = CType(c.Tag, ucDataGridColumn).ObjetoConsulta
                col.MoverDespuesDe(ant)
                ant = col
            End While
        End If
    End Sub

    ''' <summary>
    ''' Stores a user-resized width on the column's query object, unless the grid is being rebuilt,
    ''' the panel or object has been deleted, or the control is not on a form.
    ''' </summary>
    Private Sub DataGridView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DataGridView1.ColumnWidthChanged
        If Not Me.actualizando And Not PanelBase.HaSidoBorrado And Not Me.ParentForm Is Nothing Then
            Dim col As ObjetoConsulta = CType(e.Column.Tag, ucDataGridColumn).ObjetoConsulta
            If Not col.HaSidoBorrado Then col.AnchoColumna = e.Column.Width
        End If
    End Sub

    ''' <summary>
    ''' Shows a copy cursor for a non-folder catalogue object from the panel's own catalogue, and a
    ''' move cursor for a query object of this panel dropped over the grid. Both are refused while
    ''' the panel is locked. Dependency drags are passed on even when it is locked.
    ''' </summary>
    Private Sub DataGridView1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragOver
        e.Effect = DragDropEffects.None
        'Miramos si está bloqueado
        If Not Me.PanelBase.PanelBloqueado Then
            If e.Data.GetDataPresent(GetType(Objeto)) Then
                Dim o As Objeto = e.Data.GetData(GetType(Objeto))
                Dim p As Point = PointToClient(New Point(e.X, e.Y))
                Dim hti = DataGridView1.HitTest(p.X, p.Y)
                Dim ci As Integer = hti.ColumnIndex
                If Me.PanelBase.Catalogo Is o.Catalogo AndAlso Not o.EsCarpeta Then e.Effect = DragDropEffects.Copy
            End If

            If e.Data.GetDataPresent(GetType(ObjetoConsulta)) Then
                Dim o As ObjetoConsulta = e.Data.GetData(GetType(ObjetoConsulta))
                Dim p As Point = PointToClient(New Point(e.X, e.Y))
                Dim hti = DataGridView1.HitTest(p.X, p.Y)
                If hti.Type <> DataGridViewHitTestType.None Then
                    Dim ci As Integer = hti.ColumnIndex
                    If o.Consulta.Consultas().PanelPadre Is PanelBase Then e.Effect = DragDropEffects.Move
                End If
            End If
        End If

        If e.Data.GetDataPresent(GetType(Dependencia)) Then
            RaiseEvent DragOverDependencia(Me, e)
        End If
    End Sub


    Public Sub ActualizarEstructura()
        RaiseEvent EstructuraCambiada(Me)
    End Sub

    ''' <summary>
    ''' A dropped catalogue filter becomes a new filter of the main query. Any other catalogue
    ''' object becomes a new query object placed after the column under the pointer, with that
    ''' column's width, or is added when dropped outside the grid. A dropped query object moves
    ''' after the target column.
    ''' </summary>
    Private Sub DataGrid1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragDrop
        If Not Me.PanelBase.PanelBloqueado Then
            If e.Data.GetDataPresent(GetType(Objeto)) Then

                Dim o As Objeto = e.Data.GetData(GetType(Objeto))
                If o.EsFiltro Then

                    Dim filtros = Me.PanelBase.ConsultaPrincipal.FiltrosConsulta
                    filtros.CreaNuevoFiltroConsulta(o, filtros)

                Else
                    Dim p As Point = PointToClient(New Point(e.X, e.Y))
                    Dim hti = DataGridView1.HitTest(p.X, p.Y)
                    If hti.Type <> DataGridViewHitTestType.None Then
                        Dim ci As Integer = hti.ColumnIndex
                        ' The row header area has column index -1, so a drop there counts as a
                        ' drop on column 0.
                        If ci = -1 Then ci = 0
                        ' The query object is taken from the Tag of the grid column under the pointer.
                        Dim col = CType(DataGridView1.Columns(ci).Tag, ucDataGridColumn).ObjetoConsulta
                        Dim nuevo = Me.PanelBase.ConsultaPrincipal.ObjetosConsulta.NuevoObjetoConsulta
                        nuevo.Objeto = o
                        nuevo.MoverDespuesDe(col)
                        nuevo.AnchoColumna = col.AnchoColumna

                    Else
                        Me.PanelBase.ConsultaPrincipal.ObjetosConsulta.NuevoObjetoConsulta.Objeto = o
                    End If

                End If
                RaiseEvent EstructuraCambiada(Me)

            ElseIf e.Data.GetDataPresent(GetType(ObjetoConsulta)) Then
                Dim o As ObjetoConsulta = e.Data.GetData(GetType(ObjetoConsulta))
                Dim p As Point = PointToClient(New Point(e.X, e.Y))
                Dim hti = DataGridView1.HitTest(p.X, p.Y)
                If hti.Type <> DataGridViewHitTestType.None Then
                    Dim ci As Integer = hti.ColumnIndex
                    If ci = -1 Then ci = 0
                    Dim dest = CType(DataGridView1.Columns(ci).Tag, ucDataGridColumn).ObjetoConsulta
                    o.MoverDespuesDe(dest)
                    RaiseEvent EstructuraCambiada(Me)
                End If
            End If
        End If

        If e.Data.GetDataPresent(GetType(Dependencia)) Then
            RaiseEvent DropDependencia(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' Starts dragging a query object from a column header, but only when PosibleDragDrop is set.
    ''' The header's column index selects the query object at the same position in the main query,
    ''' and the flag is cleared so one press starts one drag.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim base As Boolean = True
        Dim l As DataGridViewHitTestType = DataGridView1.HitTest(e.X, e.Y).Type
        If l = DataGridViewHitTestType.ColumnHeader Then
            If PosibleDragDrop Then
                Dim col As Integer = DataGridView1.HitTest(e.X, e.Y).ColumnIndex + 1
                Dim oc As ObjetoConsulta = PanelBase.ConsultaPrincipal.ObjetosConsulta(col - 1)
                Me.DoDragDrop(oc, DragDropEffects.All)
                base = False
                PosibleDragDrop = False
            End If
        End If
        If base Then MyBase.OnMouseMove(e)
    End Sub

    ''' <summary>
    ''' Clicking a header sorts by that column unless the panel is locked or sorting is not allowed.
    ''' Holding Ctrl keeps the other orderings, so several columns can be combined.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        Dim ch As DataGridViewColumn = DataGridView1.Columns(e.ColumnIndex)
        ch.SortMode = DataGridViewColumnSortMode.Programmatic
        Dim cu As ucDataGridColumn = CType(ch.Tag, ucDataGridColumn)
        Dim oc As ObjetoConsulta = cu.ObjetoConsulta

        If Me.PanelBase.PanelBloqueado Then
        ElseIf Me.PanelBase.PermitirOrdenacion Then
            ' A column already sorted ASC flips to DESC. Otherwise it is sorted ascending.
            ' The old ordering is always removed before the new one is added.
            Dim toc As TiposOrdenacion = TiposOrdenacion.Ascendente
            Dim Ant = oc.OrdenacionConsulta
            If Not Ant Is Nothing Then
                If Ant.TipoOrdenacion = TiposOrdenacion.Ascendente Then toc = TiposOrdenacion.Descendente
                Ant.EliminaElemento()
            End If
            If Not My.Computer.Keyboard.CtrlKeyDown Then
                oc.Consulta().OrdenacionesConsulta.EliminaHijos()
            End If
            Dim FO = oc.Consulta().OrdenacionesConsulta.NuevaOrdenacion()
            FO.ObjetoConsulta = oc
            FO.TipoOrdenacion = toc
            ' The pivot number ties the ordering to the indicator column of one pivot value rather
            ' than to the indicator as a whole.
            FO.NumColumnaPivot = cu.NumPivot
            actualizando = True
            Dim ds = DataGridView1.DataSource
            ' With more than 2000 rows the grid is unbound while the DataTable is sorted and then
            ' rebound. For example, 2500 rows are detached during the sort, while 1500 stay bound.
            If DataGridView1.Rows.Count > 2000 Then DataGridView1.DataSource = Nothing
            oc.Consulta.OrdenacionesConsulta.OrdenarTabla(Query.DataTable)
            DataGridView1.DataSource = ds
            ' A hierarchical grid is rebound to the DataTable itself instead of the saved view.
            If DataGridView1.DisplayHierarchy Then
                DataGridView1.DataSource = Query.DataTable
            End If
            actualizando = False
        End If
    
        ' The clicked column's query object is shown in the property window even when sorting was
        ' refused.
        If Not frmPropiedades Is Nothing Then frmPropiedades.SelectedObject = oc

    End Sub

    ''' <summary>
    ''' Sets the grid's look when the control loads. Row headers start hidden here, and Actualizar
    ''' sets them again from the panel's data-input flag.
    ''' </summary>
    Private Sub ucDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.AllowDrop = True
        DataGridView1.BackgroundColor = Color.White
        Me.BorderStyle = BorderStyle.None
        DataGridView1.ReadOnly = False
        DataGridView1.RowHeadersVisible = False
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.Single
        DataGridView1.BorderStyle = BorderStyle.None
    End Sub


    Private Sub bi_datagrid_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        RaiseEvent Pintando(Me)
    End Sub

    ''' <summary>
    ''' Exposes the inner grid as the control that dependency links attach to.
    ''' </summary>
    ReadOnly Property ControlVinculable As Control Implements IControlPanelBase.ControlVinculable
        Get
            Return Me.DataGridView1
        End Get
    End Property


    ''' <summary>
    ''' In dependency view any press on the grid starts a dependency drag. Otherwise only a right
    ''' press on empty grid area starts one.
    ''' </summary>
    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        If PanelBase.Informe.VerDependencias Then
            RaiseEvent BeginDragDependencia(sender, e)
        Else
            If DataGridView1.HitTest(e.X, e.Y).Type = DataGridViewHitTestType.None And Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
                RaiseEvent BeginDragDependencia(sender, e)
            End If
        End If
    End Sub

    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        'Muchas veces sale bien... pero a veces, no refresca bien. maldita hierarchicaDatagrid... aqui hay forzado totalmente
        If Query.ObjetosConsulta IsNot Nothing And Me.ParentForm IsNot Nothing Then

            ' Assigning a WithEvents field removes the Handles bindings from the old value and
            ' adds them to the new one, so this pair re-wires every grid handler on the same grid.
            If pdteRecalculo Then
                pdteRecalculo = False
                Dim d As DataGridView = DataGridView1
                DataGridView1 = Nothing
                DataGridView1 = d
            End If

            Me.AplicarFormatosCondicionales()


            If Query.FilasSeleccionadas.Count = 0 Then
                DataGridView1.ClearSelection()
            End If

            ' Each non-new grid row ends up selected only if the query reports its DataRow as
            ' selected.
            For Each linea In Query.FilasSeleccionadas
                For Each dr As DataGridViewRow In DataGridView1.Rows
                    If Not dr.IsNewRow Then
                        Dim d As DataRowView = DirectCast(dr.DataBoundItem, DataRowView)
                        dr.Selected = Query.EstaSeleccionada(d.Row)
                    End If
                Next
            Next

            ' Rows whose DataRow is not Unchanged get the error text "Modificado", which
            ' ShowRowErrors displays in the row header.
            For Each dr As DataGridViewRow In DataGridView1.Rows
                If Not dr.IsNewRow Then
                    Dim d As DataRowView = DirectCast(dr.DataBoundItem, DataRowView)
                    dr.ErrorText = IIf(d.Row.RowState = DataRowState.Unchanged, "", "Modificado")
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' For each column, keeps only the conditional formats whose field alias for the column's pivot
    ''' number exists in the result table. Each row then goes through them in order until one
    ''' reports it formatted the cell. A format that throws is skipped and the next one is tried.
    ''' </summary>
    Sub AplicarFormatosCondicionales()
        For Each col As DataGridViewColumn In DataGridView1.Columns
            Dim dc As ucDataGridColumn = CType(col.Tag, ucDataGridColumn)
            Dim oc As ObjetoConsulta = dc.ObjetoConsulta
            If oc.FormatosCondicionales.Count() <> 0 Then
                Dim lc As New List(Of FormatoCondicional)
                For Each fc As FormatoCondicional In oc.FormatosCondicionales()
                    If Query.DataTable.Columns.Contains(fc.CampoAlias(dc.NumPivot)) Then lc.Add(fc)
                Next

                For Each r As DataGridViewRow In DataGridView1.Rows
                    For Each fc In lc
                        Try
                            If CType(fc.UI, Consultas.UIFormatoCondicional).FormatearCelda(r, col, fc.CampoAlias(dc.NumPivot)) Then Exit For
                        Catch ex As Exception
                        End Try
                    Next
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Spreads an edited value to every selected row. The grid field is set to Nothing during
    ''' CommitEdit so its WithEvents handlers are detached and the commit cannot re-enter this
    ''' handler, and Finally restores it even if the commit throws.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        If Me.DataGridView1.SelectedRows.Count > 0 Then
            Dim dgv As DataGridView = Me.DataGridView1
            Me.DataGridView1 = Nothing
            Try
                dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Finally
                Me.DataGridView1 = dgv
            End Try
            Dim v = Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
            Dim c = Me.DataGridView1.Columns(e.ColumnIndex)
            Dim r = Me.DataGridView1.Rows(e.RowIndex)
            ' Percent-formatted columns show values times 100, so a typed 25 in a "P0" column is
            ' stored as 0.25.
            If Not c.DefaultCellStyle Is Nothing AndAlso c.DefaultCellStyle.Format.StartsWith("P") AndAlso IsNumeric(v) Then v = v / 100
            For Each drow As DataGridViewRow In DataGridView1.SelectedRows
                If Not drow.IsNewRow Then
                    Dim dr As DataRowView = CType(drow.DataBoundItem, DataRowView)
                    Try
                        ' Each row is written through its DataRowView by the column's data
                        ' property name. A write that fails is reported and the remaining rows are
                        ' still updated.
                        dr(c.DataPropertyName) = v
                    Catch ex As Exception
                        Comun.Box.MensajeCritico(ex.Message)
                    End Try
                End If
            Next
            ' Requests the handler re-wiring on the next DataBindingComplete.
            pdteRecalculo = True
        End If

    End Sub

    ''' <summary>
    ''' When the grid has no rows, a message is drawn in place of the rows. Without a query
    ''' exception it says the query returned nothing. With one, it prompts for columns, reports
    ''' incompatible objects, shows an input-filter message, or shows the error in red.
    ''' </summary>
    Private Sub dgv_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DataGridView1.Paint
        With DataGridView1
            If .Rows.Count = 0 Then
                DataGridView1.BorderStyle = BorderStyle.None
                Dim b As New SolidBrush(Color.Gray)

                Dim s As New System.Text.StringBuilder
                If DataGridView1.Rows.Count = 0 Then
                    If Query.Excepcion Is Nothing Then
                        s.AppendLine("Esta consulta no devolvió ningún resultado")
                    Else
                        If PanelBase.ConsultaPrincipal.ObjetosConsulta.Count = 0 Then
                            s.AppendLine("Arrastre las columnas desde el catálogo para crear esta consulta")
                        ElseIf Query.ObjetosIncompatibles Then
                            ' Incompatible objects with no indicator get advice to add one. If an
                            ' indicator is already present, a generic incompatibility message is
                            ' shown.
                            If Query.ObjetosConsulta.Where(Function(oc) oc.EsIndicador).Select(Function(oc) oc).Count = 0 Then
                                s.AppendLine("Objetos incompatibles. Incluya un indicador a esta consulta.")
                            Else
                                s.AppendLine("Consulta incorrecta: Objetos incompatibles.")
                            End If
                        ElseIf TypeOf Query.Excepcion Is FiltrosEntradaIncorrectosException Then
                            s.AppendLine(Query.Excepcion.Message)
                        Else
                            b.Dispose()
                            b = New SolidBrush(Color.Red)
                            s.AppendLine("Ocurrió un error durante la ejecución de la consulta. Probablemente existe algún problema con el catálogo o con la base de datos.")
                            s.AppendLine()
                            s.AppendLine(Query.Excepcion.Message)
                        End If
                    End If
                End If

                Dim sf As New StringFormat(StringFormat.GenericTypographic)
                Dim fuente As Font = .Font
                Dim v = s.ToString
                Dim sz = e.Graphics.MeasureString(v, fuente, 1000, sf)
                ' The text is centred but never closer than 20 pixels to the left edge. For
                ' example, a 600-pixel grid and 300-pixel text start at 150, while 700-pixel text
                ' starts at 20.
                Dim Left As Integer = Math.Max(20, (.Width - sz.Width) / 2)
                'Empieza a partir de la cabecera
                Dim Top As Integer = If(.Columns.Count = 0, 10, 10 + .ColumnHeadersHeight)
                Dim Width As Integer = .Width - Left - 20
                ' Five text heights of room lets the text wrap inside the rectangle.
                Dim Height As Single = sz.Height * 5
                Dim rect As New RectangleF(Left, Top, Width, Height)
                ' The whole grid is invalidated only when the text's left position or width
                ' changes, for example after a resize, so old text is erased. An unchanged
                ' rectangle does not invalidate again, which would loop repaints.
                If _ultimaPos.X <> rect.X Or _ultimaPos.Width <> rect.Width Then
                    _ultimaPos = rect
                    .Invalidate()
                End If
                e.Graphics.DrawString(v, .Font, b, rect, sf)
                b.Dispose()
                sf.Dispose()
            End If

        End With
    End Sub

    ''' <summary>
    ''' Last rectangle used for the empty-grid message, compared on each paint to detect a layout
    ''' change.
    ''' </summary>
    Private _ultimaPos As New RectangleF

    Public Event ErrorInesperado(sender As Object, ex As Exception) Implements IControlPanelBase.ErrorInesperado

    ''' <summary>
    ''' A conversion error while a cell is being edited only cancels that edit. Any other data error
    ''' is passed to the owner through ErrorInesperado.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        'Para que no se nos caiga la aplicación por errores estupidos jeje aunque luego salga siempre un problema al refrescar en modo EDICION
        If DataGridView1.IsCurrentCellInEditMode Then
            DataGridView1.CancelEdit()
        Else
            RaiseEvent ErrorInesperado(Me, e.Exception)
        End If
    End Sub

    ''' <summary>
    ''' The grid takes the form's current cursor, so a wait cursor set on the form also shows over
    ''' the grid.
    ''' </summary>
    Private Sub DataGridView1_MouseEnter(sender As Object, e As EventArgs) Handles DataGridView1.MouseEnter
        Dim f As Form = Me.DataGridView1.FindForm()
        If Not f Is Nothing Then Me.DataGridView1.Cursor = f.Cursor
    End Sub

    Friend Function Maximizado() As Boolean
        Return PanelBase.EstaMaximizado
    End Function

    ''' <summary>
    ''' When the panel's maximized state changes, each table column recomputes its visibility
    ''' through its wrapper. Other presentation types are skipped. Actualizar also calls this for
    ''' hierarchical results.
    ''' </summary>
    Private Sub PanelBase_MaximizadoCambiado() Handles PanelBase.MaximizadoCambiado
        'En teoria un panel jamás deja de ser maximizable
        If Not Me.DataGridView1 Is Nothing AndAlso PanelBase.TipoPresentacion = TiposPresentacion.Tabla Then
            For Each dc As DataGridViewColumn In Me.DataGridView1.Columns
                Dim b As ucDataGridColumn = BuscaucDatagridColum(dc)
                If Not b Is Nothing Then
                    b.ActualizarVisible()
                End If
            Next
        End If

    End Sub




    ''' <summary>
    ''' When the control leaves its form and the grid holds more than 10000 rows, the data source is
    ''' dropped.
    ''' </summary>
    Private Sub ucDataGrid_BindingContextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.BindingContextChanged
        If Me.ParentForm Is Nothing And Not Me.DataGridView1 Is Nothing Then
            If DataGridView1.Rows.Count > 10000 Then DataGridView1.DataSource = Nothing
        End If
    End Sub
End Class
End Namespace
