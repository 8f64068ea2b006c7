''' <summary>
''' Links one parameter of a query's action either to a constant or to one of the query's columns by
''' name; Guardar writes the choice to the query's BIE_PARAMETROS row. Pre- and post-actions take
''' constants only, as ConsultaExcel.NuevaTarea reads them.
''' </summary>
Friend Class ucConfigParametro
    Inherits UserControl

    Private ReadOnly Fila As dsBingoExcel.BIE_PARAMETROSRow
    Private ReadOnly lblNombre As New Label With {.Dock = DockStyle.Left, .Width = 150, .TextAlign = ContentAlignment.MiddleLeft}
    Private ReadOnly chkConstante As New CheckBox With {.Dock = DockStyle.Right, .Text = "Constante", .AutoSize = True}
    Private ReadOnly cboValor As New ComboBox With {.Dock = DockStyle.Fill}

    Public Sub New(ByVal p As BI.Catalogos.Parametro, ByVal ce As ConsultaExcel, ByVal tipo As TipoAccion)
        Fila = ce.BuscarParametro(p, tipo)
        Controls.AddRange({cboValor, chkConstante, lblNombre})
        Height = cboValor.Height
        lblNombre.Text = p.Nombre
        cboValor.Items.AddRange(ce.Columnas.Select(Function(c) CObj(c.NombreColumna)).ToArray)
        chkConstante.Checked = tipo <> TipoAccion.AccionFila OrElse (Not Fila.IsES_CONSTANTENull AndAlso Fila.ES_CONSTANTE)
        chkConstante.Enabled = tipo = TipoAccion.AccionFila
        If chkConstante.Checked Then
            If Not Fila.IsVALOR_CONSTANTENull Then cboValor.Text = Fila.VALOR_CONSTANTE
        ElseIf Not Fila.IsCAMPONull Then
            cboValor.Text = Fila.CAMPO
        End If
    End Sub

    Public Sub Guardar()
        Fila.ES_CONSTANTE = chkConstante.Checked
        If chkConstante.Checked Then
            Fila.VALOR_CONSTANTE = cboValor.Text
        Else
            Fila.CAMPO = cboValor.Text
        End If
    End Sub
End Class
