Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Enumerados

Imports Microsoft.Office.Interop
Imports System.Math

''' <summary>
''' Wraps one query column placed in a worksheet: it binds a header cell to a BIE_COLUMNAS row
''' through a hidden workbook name, writes the query results below that cell, and tracks edits to
''' data-input columns so changed rows can be detected.
''' </summary>
Friend Class ColumnaExcel

#Region "Campos"

    ' el nombre en la hoja excel
    Private Nombre As Microsoft.Office.Interop.Excel.Name

    ''' <summary>
    ''' Row of the BIE_COLUMNAS table holding this column's stored settings; the properties below
    ''' read and write it.
    ''' </summary>
    Private ColumnaRow As dsBingoExcel.BIE_COLUMNASRow

    ''' <summary>
    ''' Owning query; supplies the dataset, the result table, the query range and its row and column
    ''' counts.
    ''' </summary>
    Private ConsultaExcel As ConsultaExcel

    Private Dataset As dsBingoExcel

#End Region

#Region "Constructores"

    ''' <summary>
    ''' Top cell of the column; Rango extends downward from it, and the cell above it, outside row
    ''' 1, holds the column heading.
    ''' </summary>
    Public Celda As Microsoft.Office.Interop.Excel.Range

    ' puede que ya exista el range c o que no
    Public Sub New(ByVal miConsultaExcel As ConsultaExcel, _
                   ByVal c As Microsoft.Office.Interop.Excel.Range)

        ConsultaExcel = miConsultaExcel
        Celda = c
        Dataset = ConsultaExcel.Dataset

        Dim libro As Microsoft.Office.Interop.Excel.Workbook = c.Worksheet.Parent

        ' Looks for a name already pointing at this cell, so reopening a workbook reuses the
        ' stored column instead of creating a new one.
        For Each nom As Microsoft.Office.Interop.Excel.Name In libro.Names

            ' A name matches when it starts with BIEOC_ID, its RefersTo contains no REF! error
            ' left by deleted cells, and it refers to the same address on the same sheet as c.
            If nom.Name.StartsWith("BIEOC_ID") _
                AndAlso
                    Not nom.RefersTo Like "*REF!*" _
                AndAlso
                    (nom.RefersToRange.AddressLocal = c.AddressLocal _
                And
                    c.Worksheet Is nom.RefersToRange.Worksheet) Then

                Nombre = nom
                ' Mid from position 9 skips the eight characters of BIEOC_ID, so a name BIEOC_ID42
                ' yields the column id 42.
                Dim idRango As Integer = Mid(nom.Name, 9)
                ColumnaRow = Dataset.BIE_COLUMNAS.FindByID_COLUMNA(idRango)
                ' The found row is reattached to the current query id.
                ColumnaRow.ID_CONSULTA = ConsultaExcel.ID
            End If
        Next

        ' With no matching name, a new row is added and a hidden name built from its ID_COLUMNA is
        ' registered, so the search above finds it next time.
        If ColumnaRow Is Nothing Then

            ColumnaRow = Dataset.BIE_COLUMNAS.NewRow
            ColumnaRow.ID_CONSULTA = ConsultaExcel.ID
            Dataset.BIE_COLUMNAS.Rows.Add(ColumnaRow)

            ' tenemos que crear el nuevo RangeName
            Dim s As String = "BIEOC_ID" & ColumnaRow.ID_COLUMNA
            Nombre = libro.Names.Add(s, Celda)
            Nombre.Visible = False
        End If

        ' A cell outside the query range widens it: a cell just left of the range's first column
        ' makes the range start at c and keep the old bottom-right corner, while any other cell
        ' only raises the column count.
        If Not ConsultaExcel.ContieneCelda(c) Then

            If c.Column = ConsultaExcel.Rango.Column - 1 Then

                ' Bottom-right cell of the current range, taken relative to its top-left cell
                ' using the stored row and column counts.
                Dim ultimaCelda As Microsoft.Office.Interop.Excel.Range = Me.ConsultaExcel.Rango.Cells(Me.ConsultaExcel.NumFilas, Me.ConsultaExcel.NumColumnas)

                ConsultaExcel.NombreRango.RefersTo = c.Worksheet.Range(c, ultimaCelda)
            Else
                ConsultaExcel.NumColumnas += 1
            End If
        End If

    End Sub

#End Region

    Public Function ID() As Integer

        Return ColumnaRow.ID_COLUMNA
    End Function

    ''' <summary>
    ''' Builds a FiltroExcel wrapper around each filter row linked to this column.
    ''' </summary>
    Friend Function Filtros() As List(Of FiltroExcel)

        Return ColumnaRow.GetBIE_FILTROSRows.Select(Function(f) New FiltroExcel(f)).ToList
    End Function

    ''' <summary>
    ''' Writes to oc only when its name differs from the heading, and then turns AutoNombre off
    ''' before setting Nombre.
    ''' </summary>
    Public Sub CopiarNombreA(ByVal oc As ObjetoConsulta)
        If oc IsNot Nothing AndAlso oc.Nombre <> NombreColumna Then

            oc.AutoNombre = False
            oc.Nombre = NombreColumna
        End If
    End Sub

    Public Property NombreColumna As String
        Get

            ' Cells(0, 1) is relative to Celda, so it is the cell one row above; in row 1 the
            ' stored NOMBRE is used, or the literal sin_nombre when it is null.
            If Me.Celda.Row <> 1 Then
                ' hay nombre de columna en la primera fila blanco
                Return Me.Celda.Cells(0, 1).Value
            ElseIf Not ColumnaRow.IsNOMBRENull Then
                Return ColumnaRow.NOMBRE

            Else : Return "sin_nombre"
            End If

        End Get
        Set(ByVal value As String)

            ' The stored name is always updated; the heading cell above is written too unless the
            ' column starts in row 1.
            ColumnaRow.NOMBRE = value

            If Celda.Row <> 1 Then
                ' hay nombre de columna en la primera fila blanco
                Celda.Cells(0, 1).Value = value
            End If

            ' solo se cambia el nombre, no el objeto vinculado

        End Set
    End Property

    Public Overrides Function ToString() As String

        Return NombreColumna
    End Function

    ''' <summary>
    ''' Returns the cells from Celda down NumFilas rows in the same column, e.g. Celda B3 with
    ''' NumFilas 5 gives B3:B7; any error yields Nothing, which the comparer sorts last.
    ''' </summary>
    Public Function Rango() As Microsoft.Office.Interop.Excel.Range

        Try
            Dim ultimaCelda As Microsoft.Office.Interop.Excel.Range = Me.Celda.Cells(ConsultaExcel.NumFilas, 1)
            Return Celda.Worksheet.Range(Celda, ultimaCelda)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function ObjetoConsulta() As ObjetoConsulta
        Return ObjetoConsultaExportado
    End Function

    ' objeto del mando consulta que se está exportando.
    Public Property ObjetoConsultaExportado() As ObjetoConsulta
        Get
            ' A null ID_OBJETO_CONSULTA means the column is not tied to an exported query object,
            ' which CopiarValores treats as a formula column.
            If ColumnaRow.IsID_OBJETO_CONSULTANull Then
                Return Nothing

            Else
                Dim idObjCons As Integer = ColumnaRow.ID_OBJETO_CONSULTA
                Return ConsultaExcel.Consulta.ObjetosConsulta.BuscaObjetoConsulta(idObjCons)
            End If
        End Get
        Set(ByVal oc As ObjetoConsulta)

            Dim objConsAntiguo = ObjetoConsulta()

            ' Copies the id, the formula flag and its readable text from oc.
            ColumnaRow.ID_OBJETO_CONSULTA = oc.Id
            ColumnaRow.ES_FORMULA = oc.EsFormula
            ColumnaRow.FORMULA = oc.FormulaHumana

            ' When oc has no catalogue object, ID_OBJETO keeps its previous value.
            If oc.Objeto IsNot Nothing Then
                ColumnaRow.ID_OBJETO = oc.Objeto.Id
            End If

            ' Going through NombreColumna also rewrites the heading cell.
            NombreColumna = oc.Nombre
        End Set
    End Property

    ' objeto del catálogo al que apunta el objeto consulta
    Public Function Objeto() As Objeto

        If ColumnaRow.IsID_OBJETONull Then
            Return Nothing

        Else
            ' Looks up by stored id first; if the catalogue no longer has it, falls back to the
            ' first object whose Nombre equals the stored column name and tells the user which
            ' outcome occurred.
            Dim catCons As Catalogo = ConsultaExcel.Consulta.Catalogo()
            Dim obj As Objeto = catCons.Objetos.BuscarObjeto(ColumnaRow.ID_OBJETO)

            If obj Is Nothing Then
                obj = (From o As Objeto In catCons.Objetos.TodosLosObjetos
                       Where o.Nombre = ColumnaRow.NOMBRE).FirstOrDefault
                If obj IsNot Nothing Then
                    BoxBI.MensajeInfo(String.Format("La columna '{0}' se ha vinculado a un nuevo objeto del catálogo", ColumnaRow.NOMBRE))
                Else
                    BoxBI.MensajeCritico(String.Format("No se ha encontrado el objeto '{0}' en el catálogo", ColumnaRow.NOMBRE))
                End If
            End If

            Return obj
        End If

    End Function

    ''' <summary>
    ''' Result table of the query, captured by CopiarValores; HaCambiado reports no change until it
    ''' has been set.
    ''' </summary>
    Private Tabla As DataTable

    ''' <summary>
    ''' Snapshot of the range values taken by MemorizarValoresIniciales, indexed from 1 like Excel's
    ''' value arrays.
    ''' </summary>
    Private ArrayValoresIniciales As Array

    ''' <summary>
    ''' Second snapshot taken by MemorizarNuevosValores; HaCambiado compares it against the initial
    ''' one.
    ''' </summary>
    Private ArrayValores As Array

    ''' <summary>
    ''' Set by HaCambiado when row 1 of a formula column changed, so CopiarValores can restore the
    ''' formula saved in ValorPrimeraFila.
    ''' </summary>
    Private HaCambiadoPrimeraFila As Boolean

    Private ValorPrimeraFila As Object

    ''' <summary>
    ''' Fills the column from the query results: exported columns receive the values, formula
    ''' columns get their first-row formula copied down, and data-input columns are painted khaki.
    ''' </summary>
    Public Sub CopiarValores()

        Tabla = ConsultaExcel.Tabla

        If ObjetoConsulta() IsNot Nothing Then

            ' algún campo de la tabla con alias
            Dim nomCol As String = ObjetoConsulta.CampoAlias()
            ' el array de valores rellenar, con todas las filas
            ' excel es más rápido

            If Tabla.Rows.Count = 0 Then
                ' With no result rows only the top cell is cleared.
                Celda.Value = Nothing
            Else
                ' Values go into a two-dimensional array with one column so the whole range is
                ' assigned in a single call; if the table lacks the alias column the entries stay
                ' Nothing.
                Dim valores(Tabla.Rows.Count, 0) As Object
                For index = 0 To Tabla.Rows.Count - 1

                    If Tabla.Columns(nomCol) IsNot Nothing Then
                        Dim valor As Object = Tabla.Rows(index)(nomCol)
                        valores(index, 0) = valor
                    End If


                Next

                Me.Rango.Value = valores

            End If


        Else
            ' If the user edited the first row of a data-input formula column, its saved formula
            ' is put back before copying.
            If EsDataInput And HaCambiadoPrimeraFila Then
                Celda.Formula = ValorPrimeraFila
            End If

            If Tabla.Rows.Count > 1 Then
                ' la fórmula excel en la segunda fila
                Dim segundaCelda As Microsoft.Office.Interop.Excel.Range = Me.Celda.Cells(2, 1)
                Dim ultimaCelda As Microsoft.Office.Interop.Excel.Range = Me.Celda.Cells(Me.Rango.Rows.Count, 1)

                ' Copying the first cell over rows 2 to the end lets Excel shift relative
                ' references for each row.
                Me.Celda.Copy(segundaCelda.Worksheet.Range(segundaCelda, ultimaCelda))
            End If
        End If

        If EsDataInput Then

            Me.Rango().Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.Khaki)

        End If

    End Sub

    ''' <summary>
    ''' Call before the user edits: stores the values and the first cell's formula and resets the
    ''' first-row flag.
    ''' </summary>
    Public Sub MemorizarValoresIniciales()
        Me.ArrayValoresIniciales = ValoresComoArray(Me.Rango().Value)
        Me.ValorPrimeraFila = Me.Celda.Formula
        Me.HaCambiadoPrimeraFila = False
    End Sub

    Public Sub MemorizarNuevosValores()
        Me.ArrayValores = ValoresComoArray(Me.Rango().Value)
    End Sub

    ''' <summary>
    ''' Range.Value returns a scalar for a single cell, so it is wrapped in a 1x1 array with lower
    ''' bounds 1, letting ValorOriginal and ValorActual index every column as (nreg, 1).
    ''' </summary>
    Private Function ValoresComoArray(ByVal v As Object) As Array
        If TypeOf v Is Array Then Return CType(v, Array)
        Dim a As Array = Array.CreateInstance(GetType(Object), New Integer() {1, 1}, New Integer() {1, 1})
        a.SetValue(v, 1, 1)
        Return a
    End Function

    ''' <summary>
    ''' nreg is 1-based; MemorizarValoresIniciales must have run first.
    ''' </summary>
    Public Function ValorOriginal(ByVal nreg As Integer) As Object

        Return Me.ArrayValoresIniciales(nreg, 1)
    End Function

    Public Function ValorActual(ByVal nreg As Integer) As Object

        Return Me.ArrayValores(nreg, 1)
    End Function

    ''' <summary>
    ''' Needs both snapshots; returns False unless the column is data input and CopiarValores has
    ''' run.
    ''' </summary>
    Friend Function HaCambiado(ByVal nreg As Integer) As Boolean

        If Tabla IsNot Nothing And Me.EsDataInput Then

            Dim a As Object = Me.ValorActual(nreg)
            Dim b As Object = Me.ValorOriginal(nreg)

            Dim resulta As Boolean

            ' Two nulls count as equal, one null as a change, values of different runtime types as
            ' a change even when they print alike, and otherwise Visual Basic's late-bound <>
            ' decides.
            If a Is Nothing And b Is Nothing Then

                resulta = False
            ElseIf a Is Nothing Or b Is Nothing Then

                resulta = True

                ' si los tipos son diferentes
            ElseIf a.GetType IsNot b.GetType Then

                resulta = True
            Else
                resulta = a <> b
            End If

            ' A change in row 1 of a column with no query object marks the first row, since that
            ' cell holds the formula copied downward.
            If resulta AndAlso nreg = 1 AndAlso ObjetoConsulta() Is Nothing Then
                Me.HaCambiadoPrimeraFila = True
            End If

            Return resulta
        Else
            Return False
        End If
    End Function

    ' Igual que la propiedad del mmc
    Public Property EsDataInput() As Boolean
        Get
            ' A null flag reads as False.
            If ColumnaRow.IsES_DATAINPUTNull Then
                Return False
            Else
                Return ColumnaRow.ES_DATAINPUT
            End If
        End Get
        Set(ByVal value As Boolean)

            ' Repaints only on an actual change: khaki when enabled, white when disabled.
            If value <> EsDataInput Then

                ColumnaRow.ES_DATAINPUT = value

                Dim c As Color = Color.White

                If value Then c = Color.Khaki

                Rango.Interior.Color = System.Drawing.ColorTranslator.ToOle(c)
            End If

        End Set
    End Property

    ''' <summary>
    ''' 1-based position in the query's column list; a column not in the list gives 0.
    ''' </summary>
    Public Function NumColumna() As Integer

        Return ConsultaExcel.Columnas.IndexOf(Me) + 1
    End Function

    ''' <summary>
    ''' Replaces the stored filters with those of the query object: the heading is refreshed,
    ''' existing filter rows deleted, and a FiltroExcel created for each child filter.
    ''' </summary>
    Public Sub GuardarFiltros()

        If ObjetoConsulta() IsNot Nothing Then
            NombreColumna = ObjetoConsulta.Nombre

            Dim rows As List(Of dsBingoExcel.BIE_FILTROSRow) = ColumnaRow.GetBIE_FILTROSRows.ToList
            rows.ForEach(Sub(filtroRow) filtroRow.Delete())

            ' ToList forces the lazy Select to run, which is where the constructors add the new
            ' rows.
            ObjetoConsulta.FiltrosConsulta.Hijos.Select(
                Function(fil)
                    Return New FiltroExcel(Me.ColumnaRow, CType(fil, FiltroConsulta))
                End Function).ToList()
        End If

    End Sub

    Public Sub Eliminar()

        Me.ColumnaRow.Delete()
    End Sub
End Class

''' <summary>
''' Orders columns by the worksheet column of their range, placing columns whose range cannot be
''' built after the others.
''' </summary>
Class ComparerColumnaExcel
    Inherits System.Collections.Generic.Comparer(Of ColumnaExcel)

    Public Overrides Function Compare(x As ColumnaExcel, y As ColumnaExcel) As Integer

        If x.Rango Is Nothing Then
            Return 1
        ElseIf y.Rango Is Nothing Then
            Return -1
        ElseIf x.Rango.Column < y.Rango.Column Then
            Return -1
        ElseIf x.Rango.Column > y.Rango.Column Then
            Return 1
        Else
            Return 0

        End If

    End Function

End Class

''' <summary>
''' Stores a query filter tree in BIE_FILTROS rows and rebuilds it later: the public constructors
''' create a root row attached to a query or a column, the private one nests child rows under a
''' folder filter, and AgregarEn turns stored rows back into FiltroConsulta objects.
''' </summary>
Public Class FiltroExcel

    Private FiltroRow As dsBingoExcel.BIE_FILTROSRow

    ' creación de un filtro
    Public Sub New(ByVal ConsultaPadreRow As dsBingoExcel.BIE_CONSULTASRow, ByVal f As FiltroConsulta)

        ' Root filter of a query, linked through ID_CONSULTA; the row is added to the table before
        ' its children are built, so each child can copy its ID_FILTRO into ID_PADRE.
        Dim ds As dsBingoExcel = ConsultaPadreRow.Table.DataSet
        FiltroRow = ds.BIE_FILTROS.NewRow
        FiltroRow.ID_CONSULTA = ConsultaPadreRow.ID_CONSULTA

        CopiarDe(f)

        ds.BIE_FILTROS.AddBIE_FILTROSRow(FiltroRow)

        If f.EsCarpeta Then

            For Each fil As FiltroConsulta In f.Hijos

                Dim filtExcel As New FiltroExcel(FiltroRow, fil)
            Next
        End If
    End Sub

    ' creación de un filtro
    Public Sub New(ByVal ColumnaPadreRow As dsBingoExcel.BIE_COLUMNASRow, ByVal f As FiltroConsulta)

        ' Same as the query constructor, but the root row is linked to a column through
        ' ID_COLUMNA.
        Dim ds As dsBingoExcel = ColumnaPadreRow.Table.DataSet
        FiltroRow = ds.BIE_FILTROS.NewRow
        FiltroRow.ID_COLUMNA = ColumnaPadreRow.ID_COLUMNA

        CopiarDe(f)

        ds.BIE_FILTROS.AddBIE_FILTROSRow(FiltroRow)

        If f.EsCarpeta Then

            For Each fil As FiltroConsulta In f.Hijos

                Dim filtExcel As New FiltroExcel(FiltroRow, fil)
            Next
        End If
    End Sub

    ' creación de un filtro de carpeta
    Private Sub New(ByVal FiltroPadreRow As dsBingoExcel.BIE_FILTROSRow, _
                    ByVal f As FiltroConsulta)

        ' Child of a folder filter, linked through ID_PADRE; the recursion follows nested folders
        ' to any depth.
        Dim ds As dsBingoExcel = FiltroPadreRow.Table.DataSet
        FiltroRow = ds.BIE_FILTROS.NewRow
        FiltroRow.ID_PADRE = FiltroPadreRow.ID_FILTRO

        CopiarDe(f)

        ds.BIE_FILTROS.AddBIE_FILTROSRow(FiltroRow)

        If f.EsCarpeta Then

            For Each fil As FiltroConsulta In f.Hijos

                Dim filtExcel As New FiltroExcel(FiltroRow, fil)
            Next
        End If
    End Sub

    ' cargar un filtro
    Public Sub New(ByVal f As dsBingoExcel.BIE_FILTROSRow)

        ' Wraps an existing row without creating a new one.
        FiltroRow = f
    End Sub

    ''' <summary>
    ''' A folder stores only its union type and the common fields; a leaf clears TIPO_UNION and
    ''' stores the filtered object, the operator as its enum name and the text operand, with the
    ''' numeric operands set to 0.
    ''' </summary>
    Private Sub CopiarDe(ByVal f As Sydadex.BI.Consultas.FiltroConsulta)

        If f.EsCarpeta Then
            Me.Tipo = f.TipoUnion
        Else
            Me.Tipo = Nothing
        End If

        FiltroRow.ACTIVO = f.Activo
        FiltroRow.AUTONOMBRE = f.Autonombre
        FiltroRow.NOMBRE = f.Nombre

        If Not f.EsCarpeta Then

            FiltroRow.ID_OBJETO = f.ObjetoFiltrado.Id
            FiltroRow.ARRASTRAR_FILTRO = f.ArrastrarFiltro
            FiltroRow.FILTRO_EXPLORACION = f.FiltroExploracion
            FiltroRow.FILTRO_PARAMETRO = f.FiltroParametro
            FiltroRow.NOMBRE_PARAMETRO = f.NombreParametro
            FiltroRow.OPERADOR = f.TipoOperador.ToString
            FiltroRow.OPERANDO_CHAR = f.Texto
            FiltroRow.OPERANDO_DEC = 0
            FiltroRow.OPERANDO_INT = 0
        End If
    End Sub

    Property Tipo As TiposUnionFiltros?
        Get
            ' TIPO_UNION holds the enum name; the string AND maps to And and any other non-null
            ' value to Or.
            If FiltroRow.IsTIPO_UNIONNull Then
                Return Nothing
            Else
                If FiltroRow.TIPO_UNION = "AND" Then Return TiposUnionFiltros.And _
                Else Return TiposUnionFiltros.Or
            End If
        End Get
        Set(ByVal value As TiposUnionFiltros?)

            If value.HasValue Then
                FiltroRow.TIPO_UNION = value.ToString

            Else
                FiltroRow.SetTIPO_UNIONNull()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds this filter under padre, which may be a Consulta, an ObjetoConsulta or a
    ''' FiltroConsulta; any other ClaseBase fails in the final cast.
    ''' </summary>
    Public Sub AgregarEn(ByVal padre As ClaseBase)

        Dim fConsulta As FiltroConsulta
        Dim catalogo As Catalogo

        If TypeOf padre Is Consulta Then

            catalogo = CType(padre, Consulta).Catalogo()
            ' NuevaUnion is given the stored Tipo, which is Nothing for a leaf.
            fConsulta = CType(padre, Consulta).FiltrosConsulta.NuevaUnion(Tipo)

        ElseIf TypeOf padre Is ObjetoConsulta Then

            catalogo = CType(padre, ObjetoConsulta).Consulta.Catalogo()
            fConsulta = CType(padre, ObjetoConsulta).FiltrosConsulta.NuevaUnion(Tipo)
        Else
            catalogo = CType(padre, FiltroConsulta).FiltrosConsultas.Catalogo
            fConsulta = CType(padre, FiltroConsulta).NuevaUnion(Tipo)
        End If

        If Not FiltroRow.IsACTIVONull Then fConsulta.Activo = FiltroRow.ACTIVO
        fConsulta.Autonombre = FiltroRow.AUTONOMBRE
        fConsulta.Nombre = FiltroRow.NOMBRE

        ' A null Tipo marks a leaf, so the operator name is parsed back with Enum.Parse and the
        ' object is looked up by id in the catalogue of the owning query.
        If Not Me.Tipo.HasValue Then
            fConsulta.ArrastrarFiltro = FiltroRow.ARRASTRAR_FILTRO
            fConsulta.FiltroExploracion = FiltroRow.FILTRO_EXPLORACION
            fConsulta.FiltroParametro = FiltroRow.FILTRO_PARAMETRO
            fConsulta.NombreParametro = FiltroRow.NOMBRE_PARAMETRO

            fConsulta.TipoOperador = System.Enum.Parse(GetType(TiposOperador), FiltroRow.OPERADOR)
            fConsulta.Texto = FiltroRow.OPERANDO_CHAR
            fConsulta.ObjetoFiltrado = catalogo.Objetos.BuscarObjeto(FiltroRow.ID_OBJETO)
        End If


        ' A folder rebuilds each child row recursively under the newly created union.
        If Me.Tipo.HasValue Then

            For Each hijoRow As dsBingoExcel.BIE_FILTROSRow In FiltroRow.GetBIE_FILTROSRows

                Dim hijo As New FiltroExcel(hijoRow)
                hijo.AgregarEn(fConsulta)
            Next
        End If

    End Sub
End Class
