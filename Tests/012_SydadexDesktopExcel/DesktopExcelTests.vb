Imports Microsoft.Office.Interop.Excel
Imports Sydadex.BI.Repositorio
Imports Sydadex.Desktop.Excel
Imports Xunit

''' <summary>
''' Drives the Excel add-in end to end on a live Excel Application. xUnit builds a new instance for
''' each test, so each test gets its own workbook with one connected one-column query at B5.
''' Refrescar gives the query a result table and ends the user action. The tests then check the
''' range the query covers, what a new MetaHoja reads back from the workbook part, and how edits to
''' data-input cells are flagged and undone.
''' </summary>
Public Class DesktopExcelTests

    Private ReadOnly App As New Application
    Private ReadOnly Manager As QuanoRexManager
    Private ReadOnly Hoja As Worksheet
    Private ReadOnly Consulta As ConsultaExcel
    ''' <summary>
    ''' Kept so a query read back from the workbook can be checked against the catalog it was built
    ''' on.
    ''' </summary>
    Private ReadOnly IdCatalogo As Integer

    ''' <summary>
    ''' A workbook whose part names a saved local solution, connected by the add-in, with a
    ''' one-column query inserted at B5 (header row 5, data from B6).
    ''' </summary>
    Public Sub New()
        ' A blank solution with one ROLAP catalog is saved to a temp file that the workbook will
        ' name as its local solution.
        Dim solucion = Repo.NuevaSolucionEnBlanco()
        IdCatalogo = solucion.Catalogos.NuevoCatalogoRolap().Id
        Dim fichero = IO.Path.GetTempFileName()
        Repo.GuardaDataset(solucion.Ds, fichero)

        Dim wb = App.Workbooks.Add()
        Dim AddIn As New ThisAddIn
        AddIn.OnConnection(App)
        Manager = AddIn.Manager
        ' The workbook part names the solution file and is saved before Manager.Conectar is
        ' called.
        Dim mh As New MetaHoja(Manager, wb) With {.SolucionLocal = New IO.FileInfo(fichero)}
        mh.GuardarCambios()
        Manager.Conectar()

        ' The query is built in the catalog of the manager's connected repository, found by the id
        ' saved above.
        Dim q = Manager.Repo.Catalogos.BuscaCatalogo(IdCatalogo).Consultas.NuevaConsulta()
        q.ObjetosConsulta.NuevoObjetoConsulta().Nombre = "Importe"
        Hoja = App.ActiveSheet
        ' NuevaConsultaExcel places the query at the active cell, so its header is row 5 and its
        ' data starts at B6.
        Hoja.Range("B5").Select()
        Consulta = Manager.MetaHoja.NuevaConsultaExcel(q, App.ActiveCell)
    End Sub

    Private Sub Refrescar(ParamArray valores As Decimal())
        Dim dt As New DataTable
        ' The column is named by the query object's CampoAlias so the result table matches the
        ' query's single column.
        dt.Columns.Add(Consulta.Consulta.ObjetosConsulta.Single.CampoAlias, GetType(Decimal))
        For Each v In valores
            dt.Rows.Add(v)
        Next
        Consulta.Tabla = dt
        Manager.FinAccionUsuario()
    End Sub

    <Fact>
    Public Sub NewQuery_IsListedOnceAmongTheWorkbookQueries()
        Assert.Same(Consulta, Manager.MetaHoja.ConsultasExcel.Single)
    End Sub

    <Fact>
    Public Sub QueryResultBoundToRange_IsReadBackFromTheWorkbookPart()
        Refrescar(10, 20, 30)

        Dim leida = New MetaHoja(Manager, App.ActiveWorkbook).ConsultasExcel.Single
        ' Three values from B6 fill B6:B8.
        Assert.Equal("$B$6:$B$8", leida.Rango.Address)
        Assert.Equal(IdCatalogo, leida.Catalogo.Id)
        Assert.Equal("Importe", leida.Columnas.Single.NombreColumna)
        Assert.Equal(30.0, Hoja.Range("B8").Value)
    End Sub

    <Fact>
    Public Sub RefreshWithFewerRows_ShrinksTheRangeToTwoRowsAtLeast()
        Refrescar(10, 20, 30, 40)
        ' The four values cover B6:B9, so B12 lies below the range.
        Hoja.Range("B12").Value = "debajo"

        ' Shrinking from four rows to two removes two sheet rows, so "debajo" moves from B12 up to
        ' B10.
        Refrescar(5)

        ' One value still gives a two-row range, with its second row empty.
        Assert.Equal("$B$6:$B$7", Consulta.Rango.Address)
        Assert.Equal(5.0, Hoja.Range("B6").Value)
        Assert.Null(Hoja.Range("B7").Value)
        Assert.Equal("debajo", Hoja.Range("B10").Value)
    End Sub

    <Fact>
    Public Sub EditedDataInputCell_IsDetectedAndUndone()
        Consulta.Columnas.Single.EsDataInput = True
        Refrescar(10, 20, 30)
        Hoja.Range("B7").Value = 99

        ' Only B7, the second record, differs from the result, so only that record is flagged as
        ' changed.
        Assert.Equal({False, True, False}, Consulta.Registros.Select(Function(r) r.HaCambiado).ToArray)
        Consulta.DeshacerCambios()
        Assert.Equal(20.0, Hoja.Range("B7").Value)
        Assert.False(Consulta.Registros.Any(Function(r) r.HaCambiado))
    End Sub

    <Fact>
    Public Sub ResultOfOneRow_IsOneRecordInItsTwoRowRange()
        Consulta.Columnas.Single.EsDataInput = True
        Refrescar(10)
        Hoja.Range("B6").Value = 99

        Assert.Equal("$B$6:$B$7", Consulta.Rango.Address)
        Assert.Equal({True}, Consulta.Registros.Select(Function(r) r.HaCambiado).ToArray)
    End Sub

    <Fact>
    Public Sub QueryStartingInTheFirstRow_KeepsItsColumnNameWhenReadBack()
        Refrescar(10, 20)
        ' Deleting rows 1 to 5 also removes the header row 5 and moves the data to B1:B2. The
        ' column name must therefore come from the workbook part, not from a header cell.
        Hoja.Range("A1:A5").EntireRow.Delete()

        Dim leida = New MetaHoja(Manager, App.ActiveWorkbook).ConsultasExcel.Single
        Assert.Equal("$B$1:$B$2", leida.Rango.Address)
        Assert.Equal("Importe", leida.Columnas.Single.NombreColumna)
    End Sub

    <Fact>
    Public Sub QueryCutToOneRow_StillDetectsAnEditedDataInputCell()
        Consulta.Columnas.Single.EsDataInput = True
        Refrescar(10, 20)
        ' Deleting row 7 cuts the range to the single cell B6.
        Hoja.Range("B7").EntireRow.Delete()
        Hoja.Range("B6").Value = 99

        Assert.Equal("$B$6", Consulta.Rango.Address)
        Assert.Equal({True}, Consulta.Registros.Select(Function(r) r.HaCambiado).ToArray)
    End Sub

    ''' <summary>The query's properties dialog, accepted after the user's change.</summary>
    Private Class DialogoAceptado
        Implements Sydadex.BI.Core.IUIBase

        ''' <summary>
        ''' Run when the dialog opens, this models the user's edit made before accepting.
        ''' </summary>
        Private ReadOnly Cambio As Action

        Public Sub New(cambio As Action)
            Me.Cambio = cambio
        End Sub

        Public Function AbrirPropiedades() As Boolean Implements Sydadex.BI.Core.IUIBase.AbrirPropiedades
            Cambio()
            Return True
        End Function

        Public Sub EjecutarTests() Implements Sydadex.BI.Core.IUIBase.EjecutarTests
        End Sub
    End Class

    <Fact>
    Public Sub NewFirstObjectOfATwoColumnQuery_TakesOneSheetColumnJustBeforeIt()
        Dim q = Manager.Repo.Catalogos.BuscaCatalogo(IdCatalogo).Consultas.NuevaConsulta()
        q.ObjetosConsulta.NuevoObjetoConsulta().Nombre = "Uno"
        q.ObjetosConsulta.NuevoObjetoConsulta().Nombre = "Dos"
        Hoja.Range("E5").Select()
        ' The two-column query starts at E5, so it covers columns E and F.
        Dim dos = Manager.MetaHoja.NuevaConsultaExcel(q, App.ActiveCell)
        q.UI = New DialogoAceptado(Sub()
                                       Dim nuevo = q.ObjetosConsulta.NuevoObjetoConsulta()
                                       nuevo.Nombre = "Cero"
                                       ' The new object is moved before the first one, which gives
                                       ' the order Cero, Uno, Dos.
                                       nuevo.MoverAntesDe(q.ObjetosConsulta.Hijos.First)
                                   End Sub)

        Assert.True(dos.ModificarConsulta())

        ' Three columns from E, and the two-row minimum with no result rows, give E6:G7.
        Assert.Equal("$E$6:$G$7", dos.Rango.Address)
        Assert.Equal({"Cero", "Uno", "Dos"}, {Hoja.Range("E5").Value, Hoja.Range("F5").Value, Hoja.Range("G5").Value})
    End Sub

    <Fact>
    Public Sub SortOnAnObjectThatIsNoColumn_IsDroppedWhenAddedToAQuery()
        Dim oc = Consulta.Consulta.OrdenacionesConsulta.NuevaOrdenacion()
        ' The sort is on a new object that is not one of the Excel query's columns.
        oc.ObjetoConsulta = Consulta.Consulta.ObjetosConsulta.NuevoObjetoConsulta()
        Dim orden As New OrdenacionExcel(Consulta, oc)
        Dim q = Manager.Repo.Catalogos.BuscaCatalogo(IdCatalogo).Consultas.NuevaConsulta()

        orden.AgregarEn(q)

        Assert.Equal(0, q.OrdenacionesConsulta.Count)
    End Sub
End Class
