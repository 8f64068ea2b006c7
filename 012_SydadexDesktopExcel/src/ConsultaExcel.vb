' Ties a query from the BI library to a named range on an Excel sheet and keeps the two in step,
' with query settings stored in rows of the dsBingoExcel dataset. Each instance is found through
' its range name, "BIEC_ID" plus the query id, which ConsultaRow parses to find its BIE_CONSULTAS
' row. Header cells become ColumnaExcel objects in Columnas, and Sincronizar and ModificarConsulta
' reconcile those columns with the query's ObjetosConsulta children. Setting Tabla writes a result
' into the range and records the initial values. Registros later compares them with the sheet so
' that changed rows can be highlighted, undone or turned into action tasks.
Imports Sydadex.BI
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Globalization

Public Class ConsultaExcel

    ''' <summary>
    ''' The repository comes from the owning MetaHoja's BingoManager, so catalogue lookups in this
    ''' class need Metahoja to be set first.
    ''' </summary>
    Public Function Repo() As BI.Repositorio.Repo
        Return Metahoja.BingoManager.Repo
    End Function

    ''' <summary>
    ''' Collects the filter collection of every column that has a query object, plus the query-level
    ''' one, then flattens their parameterised filters and drops repeats with Distinct.
    ''' </summary>
    Public Function FiltrosConParametros() As IEnumerable(Of BI.Consultas.FiltroConsulta)
        Dim LosFiltros As List(Of BI.Consultas.FiltrosConsultas)
        LosFiltros = Me.Columnas.Where(Function(c) c.ObjetoConsulta IsNot Nothing).Select(Function(c) c.ObjetoConsulta.FiltrosConsulta).ToList
        LosFiltros.Add(Me.Consulta.FiltrosConsulta)
        Return (From f In LosFiltros
                 From fil As BI.Consultas.FiltroConsulta In f.FiltrosConParametros
                 Select fil).Distinct.ToList
    End Function

    ''' <summary>
    ''' Wraps each stored BIE_FILTROS row of this query, so the constructor can rebuild query-level
    ''' filters from the dataset.
    ''' </summary>
    Private Function Filtros() As List(Of FiltroExcel)
        Return (From f As dsBingoExcel.BIE_FILTROSRow In ConsultaRow.GetBIE_FILTROSRows
                Select New FiltroExcel(f)).ToList
    End Function

    ''' <summary>
    ''' Wraps each stored BIE_ORDENACIONES row of this query; the constructor replays them onto the
    ''' rebuilt query.
    ''' </summary>
    Private Function Ordenaciones() As List(Of OrdenacionExcel)
        Return (From ord As dsBingoExcel.BIE_ORDENACIONESRow In Me.ConsultaRow.GetBIE_ORDENACIONESRows
                Select New OrdenacionExcel(Me, ord)).ToList
    End Function

    Friend _Tabla As DataTable
    Friend Metahoja As MetaHoja
    Friend Dataset As dsBingoExcel
    Private ws As Microsoft.Office.Interop.Excel.Worksheet
    Friend Consulta As BI.Consultas.Consulta
    Public NombreRango As Microsoft.Office.Interop.Excel.Name
    ''' <summary>
    ''' Kept sorted by ComparerColumnaExcel after each NuevaColumna. Sincronizar uses this order to
    ''' reorder the query objects.
    ''' </summary>
    Friend Columnas As New List(Of ColumnaExcel)

    ''' <summary>
    ''' Rebuilds a query from a range name already in the workbook. NombreRango is assigned before
    ''' anything reads ConsultaRow, because that lookup parses the name. If the stored catalogue is
    ''' not found, Consulta stays Nothing.
    ''' </summary>
    Public Sub New(ByVal mh As MetaHoja, ByVal n As Microsoft.Office.Interop.Excel.Name)
        'Apunta a una consulta ya existente
        Me.Dataset = mh.Dataset
        Me.Metahoja = mh
        Me.NombreRango = n
        Me.ws = n.RefersToRange.Worksheet

        Dim catalogoActual = Me.Repo.Catalogos.BuscaCatalogo(Me.ConsultaRow.ID_CATALOGO)

        If catalogoActual IsNot Nothing Then
            Me.Consulta = catalogoActual.Consultas.NuevaConsulta
            Me.Consulta.Autonombre = Me.Autonombre
            Me.Consulta.Nombre = Me.NombreConsulta

            Dim colExcel As ColumnaExcel
            ' Each header cell becomes a column; only columns whose Objeto resolves get a query
            ' object, with their filters and name copied onto it.
            For Each c As Microsoft.Office.Interop.Excel.Range In Me.FilaCabecera
                colExcel = Me.NuevaColumna(c)
                Dim objeto = colExcel.Objeto
                If objeto Is Nothing = False Then
                    Dim oc = Me.Consulta.ObjetosConsulta.NuevoObjetoConsulta
                    oc.Objeto = objeto
                    colExcel.Filtros.ForEach(Sub(f) f.AgregarEn(oc))
                    colExcel.CopiarNombreA(oc)
                    colExcel.ObjetoConsultaExportado = oc
                End If
            Next

            ' Sort orders and query-level filters are added after all query objects exist.
            Me.Ordenaciones.ForEach(Sub(oe As OrdenacionExcel)
                                        oe.AgregarEn(Me.Consulta)
                                    End Sub)

            Me.Filtros.ForEach(Sub(f As FiltroExcel)
                                   f.AgregarEn(Me.Consulta)
                               End Sub)
        End If
    End Sub

    Public Function ID() As Integer
        Return Me.ConsultaRow.ID_CONSULTA
    End Function

    ''' <summary>
    ''' Creates a new query area and registers it in the dataset. The range starts one row below the
    ''' workbook's active cell (not below Cell) and is two rows tall, one column per query child.
    ''' Example: active cell B3 with four children gives B4:E5, named "BIEC_ID" followed by the new
    ''' row's id.
    ''' </summary>
    Public Sub New(ByVal mh As MetaHoja, ByVal miConsulta As BI.Consultas.Consulta, ByVal Cell As Microsoft.Office.Interop.Excel.Range)
        'Crear + Registrar
        Dim rowConsulta As dsBingoExcel.BIE_CONSULTASRow
        Dim minombre As String

        Me.Dataset = mh.Dataset
        Me.Metahoja = mh
        Me.Consulta = miConsulta
        Me.ws = Cell.Worksheet

        Dim wb As Microsoft.Office.Interop.Excel.Workbook = ws.Parent
        Dim app As Microsoft.Office.Interop.Excel.Application = Cell.Application

        rowConsulta = Me.Dataset.BIE_CONSULTAS.NewRow
        ' The row is added to the table before ID_CONSULTA is read to build the range name.
        Me.Dataset.BIE_CONSULTAS.AddBIE_CONSULTASRow(rowConsulta)

        Dim celda As Microsoft.Office.Interop.Excel.Range = app.ActiveCell.Cells(2, 1)
        Dim celdaFinal As Microsoft.Office.Interop.Excel.Range = celda.Cells(2, (From h In Me.Consulta.ObjetosConsulta.Hijos Select h).Count)

        minombre = "BIEC_ID" & rowConsulta.ID_CONSULTA
        Me.NombreRango = wb.Names.Add(minombre, Cell.Worksheet.Range(celda, celdaFinal))
        ' These setters write through ConsultaRow, which parses NombreRango, so the name must
        ' exist before this point.
        Me.Autonombre = Me.Consulta.Autonombre
        Me.NombreConsulta = Me.Consulta.Nombre
        Me.Catalogo = Me.Consulta.Catalogo


        'Crear Cabeceras
        Dim ObjetoCelda As Microsoft.Office.Interop.Excel.Range = celda
        ' Header columns are laid out left to right, one cell per child, each linked to its child
        ' object.
        For Each h As BI.Consultas.ObjetoConsulta In Me.Consulta.ObjetosConsulta.Hijos
            Me.NuevaColumna(ObjetoCelda).ObjetoConsultaExportado = h
            ObjetoCelda = ObjetoCelda.Cells(1, 2)
        Next

        'Guardar
        Me.Guardar()

    End Sub

    ''' <summary>
    ''' A missing AUTONOMBRE value counts as True.
    ''' </summary>
    Public Property Autonombre As Boolean
        Get
            If Me.ConsultaRow.IsAUTONOMBRENull Then Return True
            Return Me.ConsultaRow.AUTONOMBRE
        End Get
        Set(ByVal value As Boolean)
            Me.ConsultaRow.AUTONOMBRE = value
        End Set
    End Property

    Public Property NombreConsulta As String
        Get
            If Me.ConsultaRow.IsNOMBRENull Then Return ""
            Return Me.ConsultaRow.NOMBRE
        End Get
        Set(ByVal value As String)
            Me.ConsultaRow.NOMBRE = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes only the catalogue id in the row; the getter resolves it again through the
    ''' repository on each call.
    ''' </summary>
    Public Property Catalogo As BI.Catalogos.Catalogo
        Get
            If Me.ConsultaRow.IsID_CATALOGONull Then Return Nothing
            Return Me.Repo.Catalogos.BuscaCatalogo(Me.ConsultaRow.ID_CATALOGO)
        End Get
        Set(ByVal value As BI.Catalogos.Catalogo)
            Me.ConsultaRow.ID_CATALOGO = value.Id
        End Set
    End Property

    ''' <summary>
    ''' Searches the active workbook for a "BIEOC_ID" name that points at exactly cell c on the same
    ''' sheet. Names whose formula contains REF! point at deleted cells, so they are skipped before
    ''' RefersToRange is read.
    ''' </summary>
    Public Function ColumnaRegistrada(c As Microsoft.Office.Interop.Excel.Range) As Microsoft.Office.Interop.Excel.Name
        For Each n As Microsoft.Office.Interop.Excel.Name In Me.ws.Application.ActiveWorkbook.Names
            If n.Name.StartsWith("BIEOC_ID") Then
                If Not n.RefersTo Like "*REF!*" Then
                    If (n.RefersToRange.AddressLocal = c.AddressLocal) And (c.Worksheet Is n.RefersToRange.Worksheet) Then
                        Return n
                    End If
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' -1 means no run has been recorded.
    ''' </summary>
    Public Property NumRegistrosUltimaEjecucion As Integer
        Get
            If Me.ConsultaRow.IsREGISTROS_ULTIMA_EJECUCIONNull Then Return -1
            Return Me.ConsultaRow.REGISTROS_ULTIMA_EJECUCION
        End Get
        Set(ByVal value As Integer)
            Me.ConsultaRow.REGISTROS_ULTIMA_EJECUCION = value
        End Set
    End Property

    Public Property SegundosUltimaEjecucion As Integer
        Get
            If Me.ConsultaRow.IsSEGUNDOS_ULTIMA_EJECUCIONNull Then Return -1
            Return Me.ConsultaRow.SEGUNDOS_ULTIMA_EJECUCION
        End Get
        Set(ByVal value As Integer)
            Me.ConsultaRow.SEGUNDOS_ULTIMA_EJECUCION = value
        End Set
    End Property

    ''' <summary>
    ''' Finds the registered column whose cell has the same address as c on the same worksheet.
    ''' Columns without a range are skipped.
    ''' </summary>
    Private Function BuscarColumna(ByVal c As Microsoft.Office.Interop.Excel.Range) As ColumnaExcel
        For Each col In Me.Columnas
            If col.Rango Is Nothing = False Then
                If col.Rango.Worksheet Is c.Worksheet Then
                    If col.Celda.AddressLocal = c.AddressLocal Then
                        Return col
                    End If
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The first row of the named range holds the headers.
    ''' </summary>
    Public Function FilaCabecera() As Microsoft.Office.Interop.Excel.Range
        Dim Interseccion As Microsoft.Office.Interop.Excel.Range = Me.Rango.Rows(1)
        Return Interseccion.Cells
    End Function

    ''' <summary>
    ''' Brings Columnas into line with the header row. Unknown header cells become new columns, and
    ''' registered columns no longer in the header are deleted with their query objects. The query
    ''' objects are then chained with MoverDespuesDe in column order. Finally, columns are added
    ''' while the cell just right of the last column has a value.
    ''' </summary>
    Public Sub Sincronizar()
        Dim Sobran As New List(Of String)
        ' Copy of the list: each matched column is removed from it, so what is left are the
        ' columns that disappeared from the sheet.
        Dim viejasColumnas As List(Of ColumnaExcel) = (From o In Me.Columnas).ToList
        For Each c As Microsoft.Office.Interop.Excel.Range In FilaCabecera()
            Dim col = BuscarColumna(c)
            If col Is Nothing Then
                'Columna Nueva
                col = NuevaColumna(c)
            Else
                'Columna Registrada y Sigue Activa
                viejasColumnas.Remove(col)
            End If
        Next

        'Borrar Columnas
        For Each vc In viejasColumnas
            EliminarColumna(vc)
        Next

        Me.Columnas.Sort(New ComparerColumnaExcel)

        'Recalcular Objetos Posteriores
        Dim objeto, anterior As BI.Consultas.ObjetoConsulta
        anterior = Nothing
        For Each col In Me.Columnas
            objeto = col.ObjetoConsulta
            If objeto IsNot Nothing Then
                If anterior IsNot Nothing Then objeto.MoverDespuesDe(anterior)
                anterior = objeto
            End If
        Next

        'Añadir Columnas
        Dim segundaCabecera As Microsoft.Office.Interop.Excel.Range = Me.Rango.Cells(1, Me.Columnas.Count + 1)
        ' Cells(1, Count + 1) can point past the range's right edge; each NuevaColumna raises
        ' Count, so the loop walks right until it finds an empty cell.
        Do Until segundaCabecera.Value Is Nothing
            Call NuevaColumna(segundaCabecera)
            segundaCabecera = Me.Rango.Cells(1, Me.Columnas.Count + 1)
        Loop
    End Sub

    ''' <summary>
    ''' Bug de Llagamientos frecuentes sin motivo. NO: La tabla NO ha cambiado, sólo ha cambiado a negrita una celda de 121 filas por 80 columnas = 640.000 celdas aproximadamente
    ''' Si está bien sincronizada, no le doy alcance
    ''' Si no está bien sincronizada, sincronizo
    ''' </summary>
    Public Sub SincronizarSiToca()
        ' Without a catalogue nothing is checked. Names are copied back to the query objects even
        ' when no resync was needed.
        If Me.Catalogo IsNot Nothing Then
            If Me.EstaSincronizada = False Then
                Call Me.Sincronizar()
            End If

            Dim viejasColumnas As List(Of ColumnaExcel) = (From o In Me.Columnas).ToList
            viejasColumnas.ForEach(Sub(col) col.CopiarNombreA(col.ObjetoConsulta))
        End If
    End Sub

    ''' <summary>
    ''' Cheap check used to avoid a full Sincronizar. It fails on any unknown header cell or any
    ''' registered column missing from the header. It also fails if the query's children do not
    ''' match, in order, the objects taken from the header columns, or if the cell right of the last
    ''' column is not empty.
    ''' </summary>
    Private Function EstaSincronizada() As Boolean
        Dim viejasColumnas As List(Of ColumnaExcel) = (From o In Me.Columnas).ToList
        Dim ObjetosAnteriores As New Queue(Of BI.Consultas.ObjetoConsulta)
        For Each c As Microsoft.Office.Interop.Excel.Range In FilaCabecera()
            Dim col = BuscarColumna(c)
            If col Is Nothing Then
                'Columna Nueva
                Return False
            Else
                If col.ObjetoConsulta IsNot Nothing Then ObjetosAnteriores.Enqueue(col.ObjetoConsulta)
                viejasColumnas.Remove(col)
            End If
        Next
        If viejasColumnas.Count Then Return False
        For Each h As BI.Consultas.ObjetoConsulta In Me.Consulta.ObjetosConsulta.Hijos
            If ObjetosAnteriores.Count = 0 Then Return False
            Dim Objeto = ObjetosAnteriores.Dequeue
            If h IsNot Objeto Then Return False
        Next

        Dim anchoUltimo As Microsoft.Office.Interop.Excel.Range = Me.Rango.Cells(1, Me.Columnas.Count + 1)
        If anchoUltimo.Value Is Nothing Then Return True

        Return False
    End Function

    ''' <summary>
    ''' Replaces the stored filters and sort orders of this query with the current ones: the
    ''' existing rows are deleted first, then rebuilt from the query objects.
    ''' </summary>
    Friend Sub Guardar()
        'Borrar filtros en BD
        Call (From filtroRow In Me.ConsultaRow.GetBIE_FILTROSRows).ToList.ForEach(Sub(filtroRow) filtroRow.Delete())

        'Volcar filtros
        Call (From fil In Me.Consulta.FiltrosConsulta.Hijos Select New FiltroExcel(Me.ConsultaRow, fil)).ToList()

        Call (From col In Me.Columnas).ToList.ForEach(Sub(col) col.GuardarFiltros())

        'Borrar Ordenaciones en BD (Hay un campo en la tabla OrdenacionesConsulta, pero el dataset no la pilla bien)
        Call (From ordenacionRow In Me.ConsultaRow.GetBIE_ORDENACIONESRows).ToList.ForEach(Sub(ordenacionRow) ordenacionRow.Delete())

        'Volcar Ordenaciones
        Call (From ord In Me.Consulta.OrdenacionesConsulta.Hijos
             Select New OrdenacionExcel(Me, ord)).ToList()

    End Sub

    ''' <summary>
    ''' Returns Nothing when the name no longer resolves to cells, for example after its cells were
    ''' deleted. ModificarConsulta relies on this.
    ''' </summary>
    Public Function Rango() As Microsoft.Office.Interop.Excel.Range
        Try
            Return NombreRango.RefersToRange
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Setting a table writes it into the sheet under the en-US culture and restores the previous
    ''' culture at the end. AutoFilter is turned off first. If rows are still hidden, nothing is
    ''' written and the user is told. Setting Nothing keeps _Tabla as it was.
    ''' </summary>
    Friend Property Tabla As DataTable
        Get
            Return _Tabla
        End Get
        Set(value As DataTable)
            Dim culturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            If Me.ws.AutoFilterMode = True Then
                Me.ws.AutoFilterMode = False
            End If
            If ((Me.TieneRowsInvisibles)) Then
                MsgBox("Tiene filas ocultas.")
            Else
                If value IsNot Nothing Then
                    _Tabla = value
                    ' The range is resized to the row count before the columns copy their values
                    ' into it.
                    Me.NumFilas = Me.Tabla.Rows.Count
                    For Each col In Me.Columnas
                        col.CopiarValores()
                    Next
                    ' Initial values are memorised only after every column has been written; they
                    ' are the baseline HaCambiado compares against.
                    For Each col In Me.Columnas
                        col.MemorizarValoresIniciales()
                    Next
                End If
            End If
            Thread.CurrentThread.CurrentCulture = culturaAnterior
        End Set
    End Property

    ''' <summary>
    ''' Creates a column for cell c, adds it and re-sorts the list, so a caller's position in
    ''' Columnas can shift after each call.
    ''' </summary>
    Friend Function NuevaColumna(ByVal c As Microsoft.Office.Interop.Excel.Range) As ColumnaExcel
        Dim col As New ColumnaExcel(Me, c)
        Me.Columnas.Add(col)

        Me.Columnas.Sort(New ComparerColumnaExcel)

        Return col

    End Function

    ''' <summary>
    ''' The query object is removed before the column itself, so the query no longer refers to a
    ''' column that has gone.
    ''' </summary>
    Private Sub EliminarColumna(ByVal col As ColumnaExcel)
        If col.ObjetoConsulta IsNot Nothing Then col.ObjetoConsulta.EliminaElemento()
        Me.Columnas.Remove(col)
        col.Eliminar()
    End Sub

    ''' <summary>
    ''' Opens the query properties dialog and applies the result to the sheet. Returns True only if
    ''' the dialog was accepted and the range still resolves after saving.
    ''' </summary>
    Friend Function ModificarConsulta() As Boolean
        Me.Tabla = Nothing

        ' Snapshot taken before the dialog, so columns whose object the dialog removes can be
        ' detected afterwards.
        Dim ColumnasVivas As New List(Of ColumnaExcel)
        For Each col As ColumnaExcel In Me.Columnas
            If Not col.ObjetoConsulta Is Nothing Then ColumnasVivas.Add(col)
        Next

        If Me.Consulta.UI.AbrirPropiedades Then
            Me.NombreConsulta = Me.Consulta.Nombre
            Me.Autonombre = Me.Consulta.Autonombre
            Me.Catalogo = Me.Consulta.Catalogo

            Dim ColsConObjeto As New Queue(Of ColumnaExcel)
            Dim Objetos As New List(Of BI.Consultas.ObjetoConsulta)
            For Each col In ColumnasVivas
                With col
                    ' An object removed in the dialog leaves ObjetoConsulta as Nothing, and its
                    ' whole sheet column is deleted.
                    If .ObjetoConsulta Is Nothing Then
                        'La quito
                        .Celda.EntireColumn.Delete()
                        Me.Columnas.Remove(col)
                    Else
                        ColsConObjeto.Enqueue(col)
                        Objetos.Add(col.ObjetoConsulta)
                    End If
                End With
            Next

            Dim ColAnterior As ColumnaExcel
            ColAnterior = Nothing
            ' Children already present are paired with the surviving columns by position: the next
            ' queued column takes h, whatever object it held before. New children get a column
            ' inserted at the left edge or right after the previous column.
            For Each h As BI.Consultas.ObjetoConsulta In Me.Consulta.ObjetosConsulta.Hijos
                If Objetos.Contains(h) Then
                    ' La columna ya existe, avanzamos
                    ColAnterior = ColsConObjeto.Dequeue
                    ColAnterior.ObjetoConsultaExportado = h
                ElseIf ColAnterior Is Nothing Then
                    ' Objeto Nuevo al principio, Columna Nueva al principio
                    Call CType(Me.Rango.Cells(1, 1), Microsoft.Office.Interop.Excel.Range).EntireColumn.Insert()
                    ' After inserting at column 1 the range has shifted right, so column 0 of the
                    ' range is the newly inserted column to its left.
                    ColAnterior = NuevaColumna(Me.Rango.Cells(1, 0))
                    ColAnterior.ObjetoConsultaExportado = h
                Else
                    ' Objeto Nuevo, Columna Nueva
                    Call CType(ColAnterior.Celda.Cells(1, 2), Microsoft.Office.Interop.Excel.Range).EntireColumn.Insert()
                    ColAnterior = Me.NuevaColumna(ColAnterior.Celda.Cells(1, 2))
                    ColAnterior.ObjetoConsultaExportado = h
                End If
            Next

            Me.Guardar()

            If Me.Rango Is Nothing = False Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Private _ConsultaRow As dsBingoExcel.BIE_CONSULTASRow
    ''' <summary>
    ''' Lazily finds the dataset row from the range name: Mid from position 8 skips the
    ''' seven-character "BIEC_ID" prefix, so "BIEC_ID42" gives id 42.
    ''' </summary>
    Private Function ConsultaRow() As dsBingoExcel.BIE_CONSULTASRow
        If _ConsultaRow Is Nothing Then
            Dim IdConsulta As Integer = Mid(Me.NombreRango.Name, 8)
            _ConsultaRow = Me.Dataset.BIE_CONSULTAS.FindByID_CONSULTA(IdConsulta)
        End If
        Return _ConsultaRow
    End Function

    ''' <summary>
    ''' True when Cell is on this sheet and is inside the range or directly above it, because the
    ''' cell below Cell is also tested. Example: with the range at B4:E5, B3 counts.
    ''' </summary>
    Public Function ContieneCelda(ByVal Cell As Microsoft.Office.Interop.Excel.Range)
        If Me.ws Is Cell.Worksheet Then
            If Cell.Application.Intersect(Me.Rango, Cell) Is Nothing = False Then
                Return True
            End If
            If Cell.Application.Intersect(Me.Rango, Cell.Cells(2, 1)) Is Nothing = False Then
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Setting resizes the range to the given row count, header included, with at least 2. Data
    ''' rows are cleared first, surplus rows are deleted with shift up, and missing rows are
    ''' inserted inside the range with shift down. The named range grows with each insert, which
    ''' ends the loop.
    ''' </summary>
    Public Property NumFilas() As Integer
        Get
            Return Me.Rango.Rows.Count
        End Get
        Set(ByVal Value As Integer)
            Dim nuevanumfilas As Integer = Value

            ' A one-row range is first widened to two rows, so clearing always starts at row 2 and
            ' the header row survives.
            If Me.NumFilas < 2 Then
                'No quiere quedarse sin cabecera, ¡jodel¡
                Dim celdaAntigua As Microsoft.Office.Interop.Excel.Range = Me.Rango.Cells(2, Me.Rango.Columns.Count)
                Dim celdaNueva As Microsoft.Office.Interop.Excel.Range = Me.Rango.Cells(1, 1)
                Me.NombreRango.RefersTo = Me.ws.Range(celdaNueva, celdaAntigua)
            End If

            ' Borrar todo y vaciar
            Dim ancho As Microsoft.Office.Interop.Excel.Range = Me.Rango.Cells(2, 1)
            Dim alto As Microsoft.Office.Interop.Excel.Range = Me.Rango.Cells(Me.Rango.Rows.Count, Me.Rango.Columns.Count)
            With Me.ws.Range(ancho, alto)
                .ClearComments()
                .ClearContents()
                .ClearNotes()
            End With

            If nuevanumfilas < 2 Then nuevanumfilas = 2

            If Me.Rango.Rows.Count > nuevanumfilas Then
                ancho = Me.Rango.Cells(1 + nuevanumfilas, 1)
                alto = Me.Rango.Cells(Me.Rango.Rows.Count, Me.Rango.Columns.Count)
                Dim opcion As Microsoft.Office.Interop.Excel.XlDeleteShiftDirection = Microsoft.Office.Interop.Excel.XlDeleteShiftDirection.xlShiftUp
                Me.ws.Range(ancho, alto).Delete(opcion)
            Else
                ' Each pass inserts at most Rows.Count - 1 rows, so the range roughly doubles.
                ' Example: 2 rows to 10 inserts 1, 2, 4 then 1 row, giving 3, 5, 9 and 10 rows.
                Dim falta As Integer = nuevanumfilas - Me.Rango.Rows.Count
                Do While falta > 0
                    ancho = Me.Rango.Cells(Me.Rango.Rows.Count, 1)
                    If falta >= Me.Rango.Rows.Count - 1 Then
                        alto = Me.Rango.Cells(2, Me.Rango.Columns.Count)
                    Else
                        alto = Me.Rango.Cells(1 + Me.Rango.Rows.Count - falta, Me.Rango.Columns.Count)
                    End If
                    Dim opcion As Microsoft.Office.Interop.Excel.XlInsertShiftDirection = Microsoft.Office.Interop.Excel.XlInsertShiftDirection.xlShiftDown
                    Me.ws.Range(ancho, alto).Insert(opcion)
                    falta = nuevanumfilas - Me.Rango.Rows.Count
                Loop
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as the enum member's name and parsed back; a missing value means Hoja.
    ''' </summary>
    Friend Property ActualizacionDespues As TipoActualizacionDespues
        Get
            If Me.ConsultaRow.IsTIPO_ACTUALIZACION_DESPUESNull Then Return TipoActualizacionDespues.Hoja
            Dim txt As String = Me.ConsultaRow.TIPO_ACTUALIZACION_DESPUES
            Return System.Enum.Parse(GetType(TipoActualizacionDespues), txt)
        End Get
        Set(value As TipoActualizacionDespues)
            Me.ConsultaRow.TIPO_ACTUALIZACION_DESPUES = value.ToString
        End Set
    End Property

    ''' <summary>
    ''' Moves the right edge of the named range by value minus the current width. Example: 5 columns
    ''' set to 7 offsets the last cell two columns right. Rows and top-left corner stay the same.
    ''' </summary>
    Friend Property NumColumnas As Integer
        Get
            Return Me.Rango.Columns.Count
        End Get
        Set(value As Integer)
            Dim Ultima As Microsoft.Office.Interop.Excel.Range = Me.Rango.Cells(Me.NumFilas, Me.NumColumnas)
            Dim primera As Microsoft.Office.Interop.Excel.Range = Me.Rango.Cells(1, 1)
            Me.NombreRango.RefersTo = Me.ws.Range(primera, Ultima.Cells(1, 1 + value - Me.NumColumnas))
        End Set
    End Property

    Public Function Registros() As List(Of Registro)
        For Each col As ColumnaExcel In Me.Columnas
            ' The current sheet values are captured in every column first, so the returned records
            ' compare fresh values against the initial ones.
            col.MemorizarNuevosValores()
        Next
        Dim Res As New List(Of Registro)
        If Me.Tabla IsNot Nothing Then
            ' Records are numbered from 1, and record r maps to Tabla row r - 1. The range keeps
            ' two rows at least, more than a result of one row or none has.
            For r = 1 To Math.Min(Me.NumFilas, Me.Tabla.Rows.Count)
                Res.Add(New Registro(Me, r))
            Next
        End If
        Return Res
    End Function

    Public Function TieneRowsInvisibles() As Boolean
        ' Ranges over 1000 rows are reported as having no hidden rows without checking each row.
        If Me.NumFilas > 1000 Then
            Return False
        End If
        For Each row As Microsoft.Office.Interop.Excel.Range In Me.Rango.Rows
            If row.Hidden Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Registros refreshes the current values before each record is checked.
    ''' </summary>
    Public Sub ResaltarCambios()
        For Each reg In Me.Registros
            If reg.HaCambiado Then
                reg.ResaltarCambios()
            End If
        Next
    End Sub

    Public Sub DeshacerCambios()
        For Each reg In Me.Registros
            If reg.HaCambiado Then
                reg.DeshacerCambios()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the task list in run order, which is the pre-action, one task per changed record,
    ''' then the post-action. It then shows the execution dialog and returns False if there is no
    ''' main action, no task or the dialog was cancelled.
    ''' </summary>
    Friend Function EjecutarAcciones() As Boolean
        If Me.Accion Is Nothing Then
            MsgBox("Esta consulta no tiene ninguna acción de negocio definida.", MsgBoxStyle.Critical)
            Return False
        End If

        Dim tareas As New List(Of Consultas.TareaAccion)
        If Me.Preaccion IsNot Nothing Then
            tareas.Add(Me.NuevaTarea(TipoAccion.Preaccion))
        End If

        For Each r In Me.Registros
            If r.HaCambiado Then
                tareas.Add(r.NuevaTarea)
            End If
        Next

        If Me.Postaccion IsNot Nothing Then
            tareas.Add(Me.NuevaTarea(TipoAccion.Posaccion))
        End If

        If tareas.Count = 0 Then
            MsgBox("Esta consulta no tiene ninguna acción pendiente de ejecutar.", MsgBoxStyle.Critical)
            Return False
        End If

        Dim ventana As New FrmEjecutarAcciones(tareas)

        ventana.ShowDialog()

        Return Not ventana.Cancelado
    End Function

    ''' <summary>
    ''' Builds a pre- or post-action task. Any type other than Preaccion takes the post-action.
    ''' Parameter values come only from the stored constant values. A parameter with no stored row
    ''' gets a new row from BuscarParametro and so an empty value.
    ''' </summary>
    Friend Function NuevaTarea(ByVal tipo As TipoAccion) As Consultas.TareaAccion
        Dim Accion As BI.Catalogos.Accion

        If tipo = TipoAccion.Preaccion Then
            Accion = Me.Preaccion
        Else
            Accion = Me.Postaccion
        End If
        Dim T As New BI.Consultas.TareaAccion(Accion, Accion.Codigo)
        ' Each task created is also recorded on the MetaHoja.
        Me.Metahoja.AccionesEjecutadas.Add(T)
        For Each p As BI.Catalogos.Parametro In Accion.Hijos
            Dim valor As String = ""
            With CType(Me.BuscarParametro(p, tipo), dsBingoExcel.BIE_PARAMETROSRow)
                valor = .VALOR_CONSTANTE
            End With
            T.EstablecerParametro(p.Nombre, valor)
        Next
        Return T
    End Function

    ''' <summary>
    ''' With no stored id this falls back to the query's own catalogue; setting Nothing clears the
    ''' id. CatalogoPostaccion and CatalogoAccion below follow the same rules.
    ''' </summary>
    Public Property CatalogoPreaccion() As BI.Catalogos.Catalogo
        Get
            If Me.ConsultaRow.IsID_CATALOGO_PREACCIONNull = True Then Return Me.Consulta.Catalogo
            Return Me.Repo.Catalogos.BuscaCatalogo(Me.ConsultaRow.ID_CATALOGO_PREACCION)
        End Get
        Set(ByVal Value As BI.Catalogos.Catalogo)
            If Value Is Nothing Then
                Me.ConsultaRow.SetID_CATALOGO_PREACCIONNull()
                Exit Property
            End If
            Me.ConsultaRow.ID_CATALOGO_PREACCION = Value.Id
        End Set
    End Property

    Public Property CatalogoPostaccion() As BI.Catalogos.Catalogo
        Get
            If Me.ConsultaRow.IsID_CATALOGO_POSTACCIONNull = True Then Return Me.Consulta.Catalogo
            Return Me.Repo.Catalogos.BuscaCatalogo(Me.ConsultaRow.ID_CATALOGO_POSTACCION)
        End Get
        Set(ByVal Value As BI.Catalogos.Catalogo)
            If Value Is Nothing Then
                Me.ConsultaRow.SetID_CATALOGO_POSTACCIONNull()
                Exit Property
            End If
            Me.ConsultaRow.ID_CATALOGO_POSTACCION = Value.Id
        End Set
    End Property

    Public Property CatalogoAccion() As BI.Catalogos.Catalogo
        Get
            If Me.ConsultaRow.IsID_CATALOGO_ACCIONNull = True Then Return Me.Consulta.Catalogo
            Return Me.Repo.Catalogos.BuscaCatalogo(Me.ConsultaRow.ID_CATALOGO_ACCION)
        End Get
        Set(ByVal Value As BI.Catalogos.Catalogo)
            If Value Is Nothing Then
                Me.ConsultaRow.SetID_CATALOGO_ACCIONNull()
                Exit Property
            End If
            Me.ConsultaRow.ID_CATALOGO_ACCION = Value.Id
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the id only if the action belongs to the current CatalogoAccion, otherwise
    ''' it clears it, so the catalogue must be set before the action. Preaccion and Postaccion
    ''' follow the same rules against their own catalogues.
    ''' </summary>
    Public Property Accion() As BI.Catalogos.Accion
        Get
            If Me.CatalogoAccion Is Nothing Or Me.ConsultaRow.IsID_ACCIONNull Then Return Nothing
            Return Me.CatalogoAccion.Acciones.BuscaAccion(Me.ConsultaRow.ID_ACCION)
        End Get
        Set(ByVal Value As BI.Catalogos.Accion)
            If Value IsNot Nothing Then
                If Value.Acciones.Catalogo Is Me.CatalogoAccion Then
                    Me.ConsultaRow.ID_ACCION = Value.Id
                    Exit Property
                End If
            End If
            Me.ConsultaRow.SetID_ACCIONNull()
        End Set
    End Property

    Public Property Preaccion() As BI.Catalogos.Accion
        Get
            If Me.CatalogoPreaccion Is Nothing Or Me.ConsultaRow.IsID_PREACCIONNull Then Return Nothing
            Return Me.CatalogoPreaccion.Acciones.BuscaAccion(Me.ConsultaRow.ID_PREACCION)
        End Get
        Set(ByVal Value As BI.Catalogos.Accion)
            If Value IsNot Nothing Then
                If Value.Acciones.Catalogo Is Me.CatalogoPreaccion Then
                    Me.ConsultaRow.ID_PREACCION = Value.Id
                    Exit Property
                End If
            End If
            Me.ConsultaRow.SetID_PREACCIONNull()
        End Set
    End Property

    Public Property Postaccion() As BI.Catalogos.Accion
        Get
            If Me.CatalogoPostaccion Is Nothing Or Me.ConsultaRow.IsID_POSTACCIONNull Then Return Nothing
            Return Me.CatalogoPostaccion.Acciones.BuscaAccion(Me.ConsultaRow.ID_POSTACCION)
        End Get
        Set(ByVal Value As BI.Catalogos.Accion)
            If Value IsNot Nothing Then
                If Value.Acciones.Catalogo Is Me.CatalogoPostaccion Then
                    Me.ConsultaRow.ID_POSTACCION = Value.Id
                    Exit Property
                End If
            End If
            Me.ConsultaRow.SetID_POSTACCIONNull()
        End Set
    End Property

    ''' <summary>
    ''' Finds the stored parameter row for this query, action type and parameter; rows with no
    ''' TIPO_ACCION count as AccionFila. If none matches, it adds a new non-constant row with empty
    ''' value and field, so each lookup miss grows the dataset.
    ''' </summary>
    Friend Function BuscarParametro(ByVal Parametro As BI.Catalogos.Parametro, ByVal tipo As TipoAccion) As Object
        For Each pr As dsBingoExcel.BIE_PARAMETROSRow In ConsultaRow.GetBIE_PARAMETROSRows
            Dim tipoPr As TipoAccion = TipoAccion.AccionFila
            If pr.IsTIPO_ACCIONNull = False Then tipoPr = System.Enum.Parse(GetType(TipoAccion), pr.TIPO_ACCION)
            If tipoPr = tipo Then
                If pr.IsID_PARAMETRONull = False Then
                    If pr.ID_PARAMETRO = Parametro.Id Then
                        Return pr
                    End If
                End If
            End If
        Next

        With CType(Me.ConsultaRow.Table.DataSet, dsBingoExcel)
            Dim nr As dsBingoExcel.BIE_PARAMETROSRow
            nr = .BIE_PARAMETROS.NewRow
            nr.ID_CONSULTA = Me.ConsultaRow.ID_CONSULTA
            nr.ID_PARAMETRO = Parametro.Id
            nr.ES_CONSTANTE = False
            nr.VALOR_CONSTANTE = ""
            nr.CAMPO = ""
            nr.TIPO_ACCION = tipo.ToString
            .BIE_PARAMETROS.AddBIE_PARAMETROSRow(nr)
            Return nr
        End With
    End Function

    ''' <summary>
    ''' Returns the first column whose NombreColumna equals the field name, or Nothing.
    ''' </summary>
    Friend Function BuscarColumna(ByVal NombreCampo As String) As ColumnaExcel
        For Each c In Me.Columnas
            If c.NombreColumna = NombreCampo Then
                Return c
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' One data row of the result: NumReg counts from 1 and is used both as the column row index
    ''' and, minus one, as the Tabla row index.
    ''' </summary>
    Public Class Registro
        Private NumReg As Integer
        Private ConsultaExcel As ConsultaExcel
        Private DataRow As DataRow

        Public Sub New(ByVal ce As ConsultaExcel, ByVal nreg As Integer)
            Me.ConsultaExcel = ce
            Me.NumReg = nreg
            Me.DataRow = Me.ConsultaExcel.Tabla.Rows(nreg - 1)
        End Sub

        ''' <summary>
        ''' A record has changed if any column reports a change at its row.
        ''' </summary>
        Public Function HaCambiado() As Boolean
            For Each col In Me.ConsultaExcel.Columnas
                If col.HaCambiado(NumReg) Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' Changed cells are painted light blue; unchanged ones keep their colour.
        ''' </summary>
        Public Sub ResaltarCambios()
            For Each col In Me.ConsultaExcel.Columnas
                If col.HaCambiado(NumReg) Then
                    Dim c As Microsoft.Office.Interop.Excel.Range = Me.ConsultaExcel.Rango.Cells(NumReg, col.NumColumna)
                    c.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightBlue)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Each changed cell gets back the Tabla value at column index NumColumna - 1, or is
        ''' emptied when that value is DBNull, and is painted khaki.
        ''' </summary>
        Public Sub DeshacerCambios()
            For Each col In Me.ConsultaExcel.Columnas
                If col.HaCambiado(NumReg) Then
                    Dim v = Nothing
                    Dim i = col.NumColumna - 1
                    If DataRow.IsNull(i) = False Then
                        v = DataRow(i)
                    End If
                    Dim c As Microsoft.Office.Interop.Excel.Range = Me.ConsultaExcel.Rango.Cells(NumReg, col.NumColumna)
                    c.Value = v
                    c.Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Khaki)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Builds a per-row task for the main action. Constant parameters use the stored value.
        ''' Others read the row's current value from the column named in CAMPO, and stay empty if no
        ''' column has that name.
        ''' </summary>
        Friend Function NuevaTarea() As Consultas.TareaAccion
            Dim Accion As BI.Catalogos.Accion = Me.ConsultaExcel.Accion
            Dim T As New BI.Consultas.TareaAccion(Accion, Accion.Codigo)
            Me.ConsultaExcel.Metahoja.AccionesEjecutadas.Add(T)
            For Each p As BI.Catalogos.Parametro In Accion.Hijos
                Dim valor As String = ""
                With CType(Me.ConsultaExcel.BuscarParametro(p, TipoAccion.AccionFila), dsBingoExcel.BIE_PARAMETROSRow)
                    If .ES_CONSTANTE Then
                        valor = .VALOR_CONSTANTE
                    Else
                        Dim col As ColumnaExcel
                        col = Me.ConsultaExcel.BuscarColumna(.CAMPO)
                        If col IsNot Nothing Then
                            Dim v = col.ValorActual(NumReg)
                            ' Numbers are written with en-US formatting, so 1234.5 becomes
                            ' "1234.5" whatever the thread culture is.
                            If IsNumeric(v) Then
                                Dim nf As New CultureInfo("en-US")
                                valor = Convert.ToString(v, nf.NumberFormat)
                            Else
                                valor = v
                            End If
                        End If
                    End If
                End With
                T.EstablecerParametro(p.Nombre, valor)
            Next
            Return T
        End Function

    End Class

End Class
