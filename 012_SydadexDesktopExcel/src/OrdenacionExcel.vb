''' <summary>
''' Converts sort orders between the query engine and rows of the dataset's BIE_ORDENACIONES table.
''' One constructor matches an engine sort to a column of the Excel query and adds a new row for it.
''' The other wraps a row that already exists. AgregarEn finds the column again by the row's
''' ID_OBJETO and adds an equivalent sort to a target query.
''' </summary>
Friend Enum TipoAccion
    Preaccion
    AccionFila
    Posaccion
End Enum

Friend Enum TipoActualizacionDespues
    Nada
    Todo
    Hoja
    Consulta
End Enum

Public Class OrdenacionExcel
    Private ConsultaExcel As ConsultaExcel
    Private OrdenacionRow As dsBingoExcel.BIE_ORDENACIONESRow

    Public Sub New(ByVal consulta As ConsultaExcel, ByVal oc As Sydadex.BI.Consultas.OrdenacionConsulta)
        Me.ConsultaExcel = consulta
        ' Matches by reference identity. If no column holds this object, no row is created and the
        ' instance is left without one.
        Dim col As ColumnaExcel = consulta.Columnas.Where(Function(c) c.ObjetoConsulta Is oc.ObjetoConsulta).FirstOrDefault
        If col IsNot Nothing Then
            With consulta.Dataset
                OrdenacionRow = .BIE_ORDENACIONES.NewBIE_ORDENACIONESRow
                OrdenacionRow.ID_CONSULTA = consulta.ID
                OrdenacionRow.ID_OBJETO = col.ID
                ' Only Ascendente is stored as "ASC"; every other sort type becomes "DESC".
                OrdenacionRow.ORDENACION = IIf(oc.TipoOrdenacion = Sydadex.BI.Consultas.TiposOrdenacion.Ascendente, "ASC", "DESC")
                .BIE_ORDENACIONES.AddBIE_ORDENACIONESRow(OrdenacionRow)
            End With
        End If

    End Sub
    Friend Function Columna() As ColumnaExcel
        ' Column IDs must be unique, or SingleOrDefault throws. Returns Nothing when no column
        ' has this ID, or when no row was stored because the sort's object is no column.
        If OrdenacionRow Is Nothing Then Return Nothing
        Return Me.ConsultaExcel.Columnas.Where(Function(c) c.ID = OrdenacionRow.ID_OBJETO).SingleOrDefault
    End Function
    ''' <summary>
    ''' Wraps a row already in the table without adding it again.
    ''' </summary>
    Public Sub New(ByVal consulta As ConsultaExcel, ByVal ord As dsBingoExcel.BIE_ORDENACIONESRow)
        Me.ConsultaExcel = consulta
        Me.OrdenacionRow = ord
    End Sub

    Public Sub AgregarEn(ByVal c As Sydadex.BI.Consultas.Consulta)
        If Me.Columna IsNot Nothing Then
            With c.OrdenacionesConsulta.NuevaOrdenacion
                .ObjetoConsulta = Me.Columna.ObjetoConsulta
                .TipoOrdenacion = Sydadex.BI.Consultas.TiposOrdenacion.Ascendente
                ' Any stored value other than "DESC" reads back as ascending.
                If Me.OrdenacionRow.ORDENACION = "DESC" Then .TipoOrdenacion = Sydadex.BI.Consultas.TiposOrdenacion.Descendente
            End With
        End If
    End Sub
End Class
