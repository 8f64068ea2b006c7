' Presents one query object as a column of the grid control, with a context menu of actions for
' it. The column type is chosen once, on first access, from the object's boolean and data-input
' settings. The style is kept in step with the object's auto-format event. The constructor has to
' run before anything else: it hooks that event and links each submenu helper to its menu item.
' DrillDown stores a pending cell value that the next menu opening uses. Dispose unhooks the event
' and disposes the column.
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Consultas

Namespace EditorAplicaciones
<AttMetaClase(TiposBase.ColumnaGrid)> _
Friend Class ucDataGridColumn
  Implements IDisposable

  ''' <summary>
  ''' Source of the column's type, style, visibility, header and bound field; every member reads it.
  ''' </summary>
  Friend ObjetoConsulta As Sydadex.BI.Consultas.ObjetoConsulta
  Friend NumPivot As Integer = 0
  Friend DataGrid As ucDataGrid

  Private _Column As DataGridViewColumn

  Private WithEvents ContextMenuStrip As ContextMenuStrip

  ''' <summary>
  ''' Each helper gets this wrapper, and the constructor later sets its Padre to the matching
  ''' context-menu item.
  ''' </summary>
  Private menuAgregarFiltro As mnuAgregarFiltro = New mnuAgregarFiltro(Me)
  Private menuAgregarColumna As mnuAgregarColumna = New mnuAgregarColumna(Me)
  Private menuFiltroColumna As mnuAgregarFiltroColumna = New mnuAgregarFiltroColumna(Me)
  Private menuSustituir As mnuSustituir = New mnuSustituir(Me)
  Private menuTotalizar As mnuTotalizar = New mnuTotalizar(Me)
  Private menuSustituirCell As mnuSustituir = New mnuSustituir(Me)
  Private menuExplorar As mnuExplorar = New mnuExplorar(Me)

  Private menuColumnas As mnuMostrarOcultarColumnas = New mnuMostrarOcultarColumnas(Me)

  ''' <summary>
  ''' DrillDown sets both fields; the Opening handler resets the flag, and the value is cleared on
  ''' the next non-drill opening.
  ''' </summary>
  Private EsDrilldown As Boolean = False
  Private ValorDrill As Object = Nothing

  Private _Acciones As AutoAcciones

  ''' <summary>
  ''' Creates the column on the first call and returns the same instance afterwards. Once the query
  ''' object has been deleted it returns Nothing.
  ''' </summary>
  Public Function Column() As DataGridViewColumn
    If Me.ObjetoConsulta.HaSidoBorrado Then Return Nothing
    ' Verificar los valores LOV
    If Me._Column Is Nothing And Not Me.ObjetoConsulta Is Nothing Then
      If Me.ObjetoConsulta.EsBooleano Then
        Me._Column = New DataGridViewCheckBoxColumn
        ' Input booleans toggle only true/false. Read-only booleans use three states so that
        ' DBNull shows as the indeterminate value.
        If Me.ObjetoConsulta.EsDataInput Then
          CType(Me._Column, DataGridViewCheckBoxColumn).ThreeState = False
        Else
          CType(Me._Column, DataGridViewCheckBoxColumn).ThreeState = True
        End If
        CType(Me._Column, DataGridViewCheckBoxColumn).IndeterminateValue = DBNull.Value
      ElseIf Me.ObjetoConsulta.EsDataInput And Me.ObjetoConsulta.ModoDataInput = ModosDataInput.Combo Then
        Me._Column = New DataGridViewComboBoxColumn
      ElseIf Me.ObjetoConsulta.EsDataInput And Me.ObjetoConsulta.ModoDataInput = ModosDataInput.Popup Then
        Me._Column = New DataGridViewButtonColumn
      Else
        Me._Column = New DataGridViewTextBoxColumn
      End If
      ' The Tag points back to this wrapper, so code holding only the grid column can reach it.
      Me._Column.Tag = Me
    End If
    Return Me._Column
  End Function

  ''' <summary>
  ''' ObjetoConsulta is assigned first because the Column call on the next line reads it to pick the
  ''' column type. DataGrid must be set before the combo block, which reads the grid's query table.
  ''' </summary>
  Friend Sub New(ByVal oc As Sydadex.BI.Consultas.ObjetoConsulta, ByVal ucg As ucDataGrid)
    Me.ObjetoConsulta = oc
    Me.Column.ToolTipText = oc.Descripcion
    Me.DataGrid = ucg
    Me._Acciones = New AutoAcciones(Me, Me.ObjetoConsulta)
    AddHandler Me.ObjetoConsulta.AutoFormatCambiado, AddressOf Me.FormatoAuotmaticoCambiado
    Me.ResignarEstilo()
    Me.Column.FillWeight = oc.AnchoColumna
    Me.Column.ReadOnly = Not oc.EsDataInput
    Me.Column.DataPropertyName = oc.CampoAlias

    ' Inicializar combos
    If Not Me.Column.GetType Is GetType(DataGridViewComboBoxColumn) Then GoTo seguir
    If Not oc.Lov() Is Nothing Then
      CType(Me.Column, DataGridViewComboBoxColumn).DataSource = oc.Lov()
    Else
      Dim todos = (From x In Me.DataGrid.Query.DataTable.Rows Select fila = CType(x, DataRow) Select fila(oc.CampoAlias)).Distinct
      For Each valor In todos
        CType(Me.Column, DataGridViewComboBoxColumn).Items.Add(valor)
      Next
    End If
seguir:
    Me.Acciones.EstablecerIcono16(AddressOf Me.AgregarFiltro, Sydadex.BI.Repositorio.Repo.IcoFiltro16)
    Me.Column.HeaderText = oc.Nombre

    Me.Column.Tag = Me

    Me.ActualizarVisible()
    Dim menuCol As AutoAccion = Me.Acciones.Item(AddressOf Me.Columnas)
    Dim menuColFiltro As AutoAccion = Me.Acciones.Item(AddressOf Me.AgregarFiltroColumna)
    Dim menuColAgregar As AutoAccion = Me.Acciones.Item(AddressOf Me.AgregarColumna)
    Dim menuColSustituir As AutoAccion = Me.Acciones.Item(AddressOf Me.SustituirPor)
    Dim menuColTotalizar As AutoAccion = Me.Acciones.Item(AddressOf Me.TotalizarPor)
    Dim menuColExplorar As AutoAccion = Me.Acciones.Item(AddressOf Me.ExplorarPor)
    Dim menuColCopiar As AutoAccion = Me.Acciones.Item(AddressOf Me.CopiarElemento)
    Dim menuColAgregarFiltro As AutoAccion = Me.Acciones.Item(AddressOf Me.AgregarFiltro)

    ' Menu items are matched by reference between their Tag and the AutoAccion returned for each
    ' method, so a helper whose item isn't found keeps no Padre.
    For Each control As ToolStripMenuItem In Me.Acciones.ContextMenuStrip.Items
      If control.Tag Is menuColSustituir Then Me.menuSustituir.Padre = control
      If control.Tag Is menuColTotalizar Then Me.menuTotalizar.Padre = control
      If control.Tag Is menuColFiltro Then Me.menuFiltroColumna.Padre = control
      If control.Tag Is menuColAgregar Then Me.menuAgregarColumna.Padre = control
      If control.Tag Is menuColAgregarFiltro Then Me.menuAgregarFiltro.Padre = control

      If control.Tag Is menuCol Then Me.menuColumnas.Padre = control
      If control.Tag Is menuColExplorar Then Me.menuExplorar.Padre = control
    Next

    ' Column filters are offered only for indicators that aren't formulas.
    If Me.ObjetoConsulta.EsFormula Or Not Me.ObjetoConsulta.EsIndicador Then Me.Acciones.OcultarAccion(AddressOf Me.AgregarFiltroColumna)

    Me.ContextMenuStrip = Me.Acciones.ContextMenuStrip
    Me.Column.HeaderCell.ContextMenuStrip = Me.ContextMenuStrip

    Me.Column.HeaderCell.Style.Alignment = Me.Column.DefaultCellStyle.Alignment
    ucg.DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

  End Sub

  ''' <summary>
  ''' Sets up the menu for one opening. If a drill is pending, the explore item shows only when
  ''' enabled, the copy item names the value, and the helpers get it as text. Otherwise the menu
  ''' reverts to whole-column mode.
  ''' </summary>
  Private Sub ContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip.Opening
    Dim menuExplorar = Me.Acciones.Item(AddressOf Me.ExplorarPor)
    Dim menuColCopiar = Me.Acciones.Item(AddressOf Me.CopiarElemento)

    If Me.ObjetoConsulta.EsFormula Then
      Dim menuSustituir = Me.Acciones.Item(AddressOf Me.SustituirPor)
      For Each control As ToolStripMenuItem In Me.Acciones.ContextMenuStrip.Items
        If control.Tag Is menuSustituir Then control.Visible = False
      Next
    End If

    If Me.EsDrilldown Then
      For Each control As ToolStripMenuItem In Me.Acciones.ContextMenuStrip.Items
        If control.Tag Is menuExplorar Then control.Visible = control.Enabled
        If control.Tag Is menuColCopiar Then control.Text = "Copiar " & Me.ValorDrill
      Next
      Me.menuExplorar.Drill = Sydadex.Framework.General.Cadena.EnCadena(Me.ValorDrill)
      Me.menuAgregarFiltro.Drill = Sydadex.Framework.General.Cadena.EnCadena(Me.ValorDrill)
      ' The flag is cleared so the next opening from the header is treated as a column menu.
      ' ValorDrill is kept so CopiarElemento can still copy the single value.
      Me.EsDrilldown = False
    Else
      For Each control As ToolStripMenuItem In Me.Acciones.ContextMenuStrip.Items
        If control.Tag Is menuExplorar Then control.Visible = False
        If control.Tag Is menuColCopiar Then control.Text = "Copiar valores"
      Next
      Me.menuExplorar.Drill = String.Empty
      Me.menuAgregarFiltro.Drill = String.Empty
      Me.ValorDrill = Nothing
    End If
  End Sub


  Public Sub DrillDown(ByVal valor As Object)
    Me.EsDrilldown = True
    Me.ValorDrill = valor
    ' The flag and value are set before Show, because Show raises Opening, which reads them.
    Me.ContextMenuStrip.Show(Cursor.Position)
  End Sub

  Public Sub ActualizarVisible()
    ' Visible when the object is visible, or when the grid is maximized and the object is marked
    ' visible in that state.
    Me.Column.Visible = Me.ObjetoConsulta.Visible OrElse (Me.DataGrid.Maximizado And Me.ObjetoConsulta.VisibleMaximizado)
  End Sub

  Public Sub FormatoAuotmaticoCambiado(ByVal sender As Object, ByVal e As EventArgs)
    ' A column no longer in a grid unsubscribes itself instead of restyling.
    If Me.Column.DataGridView Is Nothing Then
      RemoveHandler Me.ObjetoConsulta.AutoFormatCambiado, AddressOf Me.FormatoAuotmaticoCambiado
      Exit Sub
    End If
    ResignarEstilo()
  End Sub

  Public Sub ResignarEstilo()
    If Me.ObjetoConsulta.AutoFormat Then
      ' Setting the style to Nothing makes the next read of DefaultCellStyle create a fresh style,
      ' so the earlier settings are discarded.
      Me.Column.DefaultCellStyle = Nothing
      Me.Column.DefaultCellStyle.Alignment = Me.ObjetoConsulta.Alineacion
      If Not Me.ObjetoConsulta.EsBooleano Then
        Me.Column.DefaultCellStyle.Format = Me.ObjetoConsulta.Formato
      End If
    Else
      ' With auto-format off, the column takes the cell style kept by the object's UI.
      Me.Column.DefaultCellStyle = CType(Me.ObjetoConsulta.UI, UIObjetoConsulta).CellStyle
    End If
  End Sub

  Public Function Acciones() As Sydadex.UI.Comun.AutoAcciones
    Return _Acciones
  End Function

  <Accion("Propiedades", 1)> _
  Public Sub AbrirPropiedades()
    If Not Me.ObjetoConsulta Is Nothing AndAlso Not Me.ObjetoConsulta.UI() Is Nothing Then
      Me.ObjetoConsulta.UI.AbrirPropiedades()
      If Me.DataGrid IsNot Nothing Then Me.DataGrid.ActualizarEstructura()
    End If
  End Sub


  <Accion("Formato número", 2)> _
  Public Sub EditarFormatoNumero()
    CType(Me.ObjetoConsulta.UI, UIObjetoConsulta).AbrirPropiedadesFormatoNumero()
    ' The grid is rebuilt so the new format is applied.
    Me.DataGrid.ActualizarEstructura()
  End Sub

  <Accion("Formato condicional", 4)> _
  Public Sub EditarFormatoCondicional()
    If Me.ObjetoConsulta Is Nothing Then Throw New Sydadex.Framework.General.SydadexException("Objeto Consulta no definido en ucDataGridColumn")
    If Me.DataGrid Is Nothing Then Throw New Sydadex.Framework.General.SydadexException("DataGrid no definido en ucDataGridColumn")
    Dim nf As Integer = Me.ObjetoConsulta.FormatosCondicionales.Count
    ' Holding Ctrl, or having more than one format, opens the full editor. With no formats, a new
    ' one is created and deleted again if its dialog returns false. With exactly one, that format
    ' is edited directly.
    If nf > 1 Or My.Computer.Keyboard.CtrlKeyDown Then
      CType(Me.ObjetoConsulta.UI, UIObjetoConsulta).AbrirPropiedadesFormatoCondicional()
    ElseIf nf = 0 Then
      Dim fcnuevo As FormatoCondicional = Me.ObjetoConsulta.FormatosCondicionales.NuevoFormatoCondicional
      If Not fcnuevo.UI().AbrirPropiedades Then fcnuevo.EliminaElemento()
    Else
      Me.ObjetoConsulta.FormatosCondicionales.First.UI.AbrirPropiedades()
    End If
    Me.DataGrid.ActualizarEstructura()
  End Sub

  ''' <summary>
  ''' The body is empty; this item's Padre link to menuAgregarFiltro is made in the constructor.
  ''' </summary>
  <Accion("Agregar filtro", 8)> _
  Public Sub AgregarFiltro()
  End Sub

  <Accion("Agregar filtro de columna", 9)> _
  Public Sub AgregarFiltroColumna()
  End Sub

  <Accion("Agregar columna", 10)> _
  Public Sub AgregarColumna()
  End Sub

  <Accion("Sustituir por", 12)> _
  Public Sub SustituirPor()
  End Sub

  <Accion("Totalizar por", 13)> _
  Public Sub TotalizarPor()
  End Sub

  <Accion("Explorar por", 14)> _
  Public Sub ExplorarPor()
  End Sub


  <Accion("Mostrar/ocultar columnas", 16)> _
  Public Sub Columnas()
  End Sub

  <Accion("CopiarElemento", 17)> _
  <AccionBasica()> _
  Public Sub CopiarElemento()
    If Not Me.ObjetoConsulta Is Nothing Then
      Dim str As New System.Text.StringBuilder
      ' With no drill value, copies the field's value from every grid row, one per line. Rows not
      ' bound to a DataRowView, or whose table lacks the field, are skipped.
      If Me.ValorDrill Is Nothing Then
        For Each row As DataGridViewRow In Me.DataGrid.DataGridView1.Rows
          Dim data As System.Data.DataRowView = row.DataBoundItem
          If Not data Is Nothing AndAlso data.Row.Table.Columns.Contains(Me.ObjetoConsulta.CampoAlias) Then
            str.AppendLine(Sydadex.Framework.General.Cadena.EnCadena(data.Row(Me.ObjetoConsulta.CampoAlias)))
          End If
        Next
      Else
        str.Append(Sydadex.Framework.General.Cadena.EnCadena(Me.ValorDrill))
      End If
      Try
        ' An empty result clears the clipboard instead of leaving the previous content there.
        If str.ToString <> "" Then
          My.Computer.Clipboard.SetText(str.ToString)
        Else
          My.Computer.Clipboard.Clear()
        End If
      Catch ex As Exception
        Box.MensajeExclamativo("Ha ocurrido un error al copiar el valor en el portapapeles.")
        ' Holding Ctrl also shows the exception text.
        If My.Computer.Keyboard.CtrlKeyDown Then Box.MensajeExclamativo(ex.Message)
      End Try
    End If
  End Sub

  <Accion("Eliminar columna", 18)> _
  Public Sub EliminarColumna()
    If Me.ObjetoConsulta Is Nothing Then Throw New ArgumentNullException("ObjetoConsulta", "ucDataGridColumn no tiene ObjetoConsulta asignado.")
    If Me.DataGrid Is Nothing Then Throw New ArgumentNullException("DataGrid", "ucDataGridColumn no tiene DataGrid asignado.")
    ' The column's sort entry is removed before the object itself, and then the grid is rebuilt.
    Dim oo As OrdenacionConsulta = Me.ObjetoConsulta.OrdenacionConsulta
    If Not oo Is Nothing Then
      oo.EliminaElemento()
    End If
    Me.ObjetoConsulta.EliminaElemento()
    Me.DataGrid.ActualizarEstructura()
  End Sub

#Region " IDisposable - Pruebas "

  Private disposedValue As Boolean
  ' IDisposable
  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    ' The event is unhooked and the column disposed only on an explicit Dispose. The references
    ' are dropped on every first call, and later calls do nothing.
    If Not Me.disposedValue Then
      If disposing Then
        If Not Me.ObjetoConsulta Is Nothing Then RemoveHandler Me.ObjetoConsulta.AutoFormatCambiado, AddressOf Me.FormatoAuotmaticoCambiado
        If Not Me._Column Is Nothing Then Me._Column.Dispose()
      End If

      Me._Column = Nothing
      Me.DataGrid = Nothing
    End If
    Me.disposedValue = True
  End Sub

  ' Visual Basic agrega este código para implementar correctamente el modelo Desechable.
  Public Sub Dispose() Implements IDisposable.Dispose
    ' No cambie este código. Coloque el código de limpieza en Dispose(ByVal disposing As Boolean).
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub

#End Region

End Class
End Namespace
