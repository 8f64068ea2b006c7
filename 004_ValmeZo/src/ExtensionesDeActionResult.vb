Imports System.Runtime.CompilerServices
Imports System.Xml.Linq

''' <summary>
''' Extensiones asociadas a objetos tipo <see cref="ActionResult"/>.
''' </summary>
<HideModuleName()>
Public Module ExtensionesDeActionResult
    ''' <summary>
    ''' Obtiene el valor de la propiedad <see cref="ActionResult.Data"/> tipado con el tipo de datos especificado.
    ''' </summary>
    ''' <typeparam name="T">Tipo de datos esperado.</typeparam>
    ''' <param name="r">Resultado de acción.</param>
    ''' <returns>Devuelve el valor de la propiedad <see cref="ActionResult.Data"/>, tipado como <c>T</c>, o nada si no fuera del tipo especificado.</returns>
    <Extension>
    Public Function Data(Of T)(r As ActionResult) As T
        ' On a type mismatch the default of T is returned: Nothing for reference types, zero or
        ' False for value types.
        If TypeOf r.Data Is T Then
            Return CType(r.Data, T)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Extrae el valor de la propiedad <see cref="ActionResult.Data"/> como un <see cref="DataTable"/>, en caso de no ser una tabla, devuelve <c>Nothing</c>.
    ''' </summary>
    ''' <param name="r">Resultado de acción.</param>
    ''' <returns>Tabla datos o nada si no es una tabla.</returns>
    <Extension>
    Public Function DataTable(r As ActionResult) As DataTable
        Return r.Data(Of DataTable)()
    End Function
    ''' <summary>
    ''' Extrae el valor de la propiedad <see cref="ActionResult.Data"/> como un <see cref="XDocument"/>, en caso de que el resultado no sea <c>HTML</c>, devuelve <c>Nothing</c>.
    ''' </summary>
    ''' <param name="r">Resultado de acción.</param>
    ''' <returns>Documento HTML o nada si no es un documento HTML.</returns>
    <Extension>
    Private Function XDocument(r As ActionResult) As XDocument
        Return r.Data(Of XDocument)()
    End Function
    ''' <summary>
    ''' Extrae el último documento de la lista de resultados.
    ''' </summary>
    ''' <param name="results">Resultados generados tras ejecutar las tareas.</param>
    ''' <returns>Documento HTML.</returns>
    <Extension>
    Public Function LastXDocument(results As IEnumerable(Of ActionResult)) As XDocument
        ' Takes the last result whose data is an XDocument and skips later results of other types;
        ' ToHtml looks only at the very last result.
        Return results.Select(Function(r) New With {r, .x = r.XDocument}).Where(Function(a) a.x IsNot Nothing).Select(Function(a) a.x).LastOrDefault
    End Function
    ''' <summary>
    ''' Produce un conjunto de datos.
    ''' </summary>
    ''' <param name="results">Resultados generados tras ejecutar las tareas.</param>
    ''' <returns>Conjunto de datos.</returns>
    <Extension>
    Public Function ToDataSet(results As IEnumerable(Of ActionResult)) As DataSet
        ' Results whose data is not a DataTable are skipped; with none, the dataset named Root is
        ' returned empty.
        Dim tables = results.Select(Function(r) New With {r, .x = r.DataTable}).Where(Function(a) a.x IsNot Nothing).Select(Function(a) a.x).ToList
        Dim ds As New DataSet("Root")
        For Each dt In tables
            ' Si tiene conjunto de datos, se elimina para evitar recursividad.
            dt.RemoveDataSet
            ' These are the results' own table objects, so adding them here and the changes below
            ' also alter the results' tables. Two tables with the same name make Add throw.
            ds.Tables.Add(dt)
            ' Elimina los campos de tipo DateTimeOffset, no son serializables.
            dt.RemoveDateTimeOffset
            ' El resto de tipos de datos que no sean serializables, se cambian por texto.
            dt.MakeSerializable
        Next
        Return ds
    End Function
    ''' <summary>
    ''' Produce un documento HTML a partir de la tarea especificada o nada si no lo hubiera.
    ''' </summary>    
    ''' <param name="results">Resultados generados tras ejecutar las tareas.</param>
    ''' <returns>Documento HTML o nada si la última acción no es un documento HTML.</returns>
    <Extension>
    Public Function ToHtml(results As IEnumerable(Of ActionResult)) As XDocument
        Dim r = results.LastOrDefault

        ' Nada más comenzar, si no tenemos un documento se termina.
        If r Is Nothing Then
            Return Nothing
        Else
            ' The declared type and the actual data must both be HTML. A later non-HTML result
            ' gives Nothing even if earlier results held documents.
            If r.ResultDataType = ActionResultDataType.HTML AndAlso TypeOf r.Data Is XDocument Then
                Return CType(r.Data, XDocument)
            Else
                Return Nothing
            End If
        End If
    End Function
    ''' <summary>
    ''' Produce un listado de las tablas generadas tras ejecutar las tareas.
    ''' </summary>
    ''' <param name="results">Resultados generados tras ejecutar las tareas.</param>
    <Extension>
    Private Function Tables(results As IEnumerable(Of ActionResult)) As IEnumerable(Of DataTable)
        Return results.Select(Function(r) New With {r, .x = r.DataTable}).Where(Function(a) a.x IsNot Nothing).Select(Function(a) a.x).ToList
    End Function
End Module
