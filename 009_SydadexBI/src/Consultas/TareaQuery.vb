' Runs a prepared BI query as a task, optionally pivots its result and keeps it as a DataTable
' whose rows are identified by the bi_idxxx column. Ejecutar fills that table and a view sorted on
' the id, then re-selects the rows that match SeleccionAnterior, so a selection survives a re-run.
' The selection is held as a list of ids and resolved through that view. Selected rows are turned
' either into FiltroEntrada items for dependent queries or into filters added to a
' FiltrosConsultas tree. The constructor dereferences the ConsultaPreparada it gets, and Ejecutar,
' EstaMalDefinida and the filter builders all read it afterwards.
Option Strict On
Option Explicit On

Imports Sydadex.Framework.General
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports System.Globalization

Namespace Consultas
Public Class TareaQuery
    Inherits TareaBase


#Region "Propiedades y variables"
    ''' <summary>
    ''' Shared across all instances; each TareaQuery constructor adds itself to this list.
    ''' </summary>
    Public Shared Function Auditadas() As SortableBindingList(Of TareaQuery)
        Return _Auditadas
    End Function
    Private Shared _Auditadas As New SortableBindingList(Of TareaQuery)

#Region "Miembros privados"

    Private _Consulta As Consulta
    Private _Cubo As Catalogos.Catalogo = Nothing

    Private _TieneJerarquias As Boolean

    ''' <summary>
    ''' Set only when a run pivots the result; until then ColumnasPivotadas returns Nothing.
    ''' </summary>
    Private PasoPivotacion As PasoPivotacion
    ''' <summary>
    ''' First dimension of the query that is not pivoted; when it has hierarchies it is handled
    ''' apart when building selection filters.
    ''' </summary>
    Private PrimeraDimension As ObjetoConsulta
    Private Catalogo As Catalogos.Catalogo
    ''' <summary>
    ''' View over the latest result sorted on bi_idxxx, so a selected id can be turned back into its
    ''' rows with FindRows; Nothing until a run reaches that step.
    ''' </summary>
    Private VistaID As DataView
    Private Contador As New ContadorInstancias(Me)
#End Region

#Region "Constructor y destructor"

    Public Sub New(ByVal miConsultaPreparada As ConsultaPreparada)

        Auditadas.Add(Me)
        Consulta = miConsultaPreparada.Consulta

        If Consulta Is Nothing = False Then
            Nombre = Consulta.Nombre

            Catalogo = Consulta.Catalogo()
            ' ObjetosConsulta reads Consulta, so this lookup only runs inside the Nothing check.
            PrimeraDimension = Me.ObjetosConsulta.Where(Function(o) o.TipoObjeto = TiposObjetos.ObjetoDimension And o.Pivotar = False).FirstOrDefault
        End If
        ConsultaPreparada = miConsultaPreparada

        ' True only when that dimension exists and lists at least one hierarchy.
        TieneJerarquias = PrimeraDimension IsNot Nothing AndAlso PrimeraDimension.JerarquiasConsulta IsNot Nothing AndAlso PrimeraDimension.JerarquiasConsulta.Count <> 0

        ' Copies the preparation error so EstaMalDefinida can report it before any run.
        Excepcion = ConsultaPreparada.ExcepcionInicializacion

    End Sub

#End Region

#Region "Auxiliares"

    Public Property Consulta() As Consulta
        Get
            Return _Consulta
        End Get
        Set(ByVal value As Consulta)
            _Consulta = value
        End Set
    End Property

    Public Property Cubo() As Catalogos.Catalogo
        Get
            Return _Cubo
        End Get
        Set(ByVal value As Catalogos.Catalogo)
            _Cubo = value
        End Set
    End Property

    Public Property TieneJerarquias() As Boolean
        Get
            Return _TieneJerarquias
        End Get
        Set(ByVal value As Boolean)
            _TieneJerarquias = value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' ConsultaPreparada
    ''' </summary>
    Private _ConsultaPreparada As ConsultaPreparada
    Public Property ConsultaPreparada() As ConsultaPreparada
        Get
            Return _ConsultaPreparada
        End Get
        Set(ByVal value As ConsultaPreparada)
            _ConsultaPreparada = value
        End Set
    End Property

    ''' <summary>
    ''' data table
    ''' </summary>
    Private _DataTable As DataTable
    ''' <summary>
    ''' Creates an empty invariant-culture table on demand, so reading it after Limpiar or a failed
    ''' run gives an empty table rather than Nothing.
    ''' </summary>
    Public ReadOnly Property DataTable() As DataTable
        Get
            If _DataTable Is Nothing Then
                _DataTable = New DataTable()
                _DataTable.Locale = CultureInfo.InvariantCulture
            End If
            Return _DataTable
        End Get
    End Property

#End Region

#Region "Funciones de uso general privadas"

    Public Function EstaMalDefinida() As Boolean
        ' A query with no steps, or with any recorded error, counts as badly defined.
        Return ConsultaPreparada.Pasos.Count = 0 Or Me.Excepcion IsNot Nothing
    End Function

    Public Overrides Sub Ejecutar(ByVal o As Object)

        Try

            ' Each run starts from the preparation error, dropping any error left by an earlier
            ' run.
            Excepcion = ConsultaPreparada.ExcepcionInicializacion
            Dim dt As DataTable = ConsultaPreparada.Execute

            If Consulta.EsConsultaPivotada Then
                PasoPivotacion = New PasoPivotacion(Consulta)
                dt = PasoPivotacion.PivotarTabla(dt)
                ConsultaPreparada.Log.AgregarLog("Consulta pivotada")
            End If

            ' Built on the new result before the selection is restored, since
            ' DataRowsSeleccionadas needs it to map ids back to rows.
            VistaID = New DataView(dt, "", "bi_idxxx", DataViewRowState.CurrentRows)

            DataTable.Clear()

            _DataTable = dt

            ' Must run after _DataTable holds the new result, because the previous selection is
            ' matched against the current table.
            RecuperarSeleccion()

            ' Marks the loaded rows as unchanged; the row count at this point is kept as
            ' RegistrosIniciales.
            DataTable.AcceptChanges()
            RegistrosIniciales = Registros

        Catch ex As Exception
            ConsultaPreparada.ImageStatus = Graficos.IcoError16
            ' An error made while preparing the query is its cause, not Execute's "Consulta mal definida.".
            Excepcion = If(Excepcion, ex)
            ' On failure the result is emptied and dropped, so a later read of DataTable yields a
            ' new empty table.
            If _DataTable IsNot Nothing Then
                _DataTable.Clear()
            End If
            _DataTable = Nothing
        Finally
            Finalizar()
        End Try

    End Sub

    Public Function ObjetosConsulta() As IEnumerable(Of ObjetoConsulta)
        ' Folder objects are left out; all other objects keep the query's order.
        Return Consulta.ObjetosConsulta.Where(Function(o) o.TipoObjeto <> TiposObjetos.ObjetoCarpeta).Select(Function(o) o)
    End Function

    ''' <summary>
    ''' numero de registros de la consulta.
    ''' imprescindible para aplicar metodo populate masivo
    ''' </summary>
    Private _RegistrosIniciales As Integer
    Public Property RegistrosIniciales() As Integer
        Get
            Return _RegistrosIniciales
        End Get
        Set(ByVal value As Integer)
            _RegistrosIniciales = value
        End Set
    End Property

    Public ReadOnly Property Registros() As Integer
        Get
            If Me.DataTable IsNot Nothing Then
                Return DataTable.Rows.Count
            Else
                Return -1
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only the result table is disposed; the selected ids and VistaID stay as they are.
    ''' </summary>
    Public Overrides Sub Limpiar()

        If _DataTable IsNot Nothing Then
            _DataTable.Clear()
            _DataTable.Dispose()
            _DataTable = Nothing
        End If

    End Sub

#End Region

#Region "Columnas pivotadas"

    Public Function NombreColumnaPivotada(ByVal i As Integer) As String
        ' Usable only after a pivoted run, since PasoPivotacion is set only then.
        Return PasoPivotacion.NombreColumnaPivotada(i)
    End Function

    Public Function ColumnasPivotadas() As DataView
        If PasoPivotacion Is Nothing Then
            Return Nothing
        Else
            Return PasoPivotacion.ColumnasPivotadas
        End If
    End Function

#End Region

#Region "Seleccion"

    ''' <summary>
    ''' Selected rows are kept by their bi_idxxx value, not as DataRow references, so they can be
    ''' resolved against a new result; duplicates are not filtered out.
    ''' </summary>
    Private _FilasSeleccionadas As New List(Of Integer)()

    Public Function EstaSeleccionada(ByVal r As DataRow) As Boolean
        If r Is Nothing Then Throw New SydadexArgumentoNulo()
        ' A row with a null id never counts as selected.
        If r.IsNull("bi_idxxx") Then
            Return False
        Else
            Return FilasSeleccionadas().Contains(CType(r("bi_idxxx"), Integer))
        End If
    End Function

    Public Sub BorrarSeleccion()
        _FilasSeleccionadas.Clear()
    End Sub

    Public Function NumFilasSeleccionadas() As Integer
        Return FilasSeleccionadas.Count
    End Function

    Public Sub AgregarSeleccion(ByVal miDataRowView As DataRowView)
        If miDataRowView Is Nothing Then Throw New SydadexArgumentoNulo()
        AgregarSeleccion(miDataRowView.Row)
    End Sub

    Public Sub AgregarSeleccion(ByVal dr As DataRow)

        If dr Is Nothing Then Throw New SydadexArgumentoNulo()

        ' Rows from a table without the id column, or with a null id, are ignored without error.
        If dr.Table.Columns.Contains("bi_idxxx") Then
            If Not dr.IsNull("bi_idxxx") Then
                Dim i As Integer = CType(dr("bi_idxxx"), Integer)
                _FilasSeleccionadas.Add(i)
            End If
        End If

    End Sub

    Public Function FilasSeleccionadas() As IEnumerable(Of Integer)
        Return _FilasSeleccionadas
    End Function

    Public Function DataRowsSeleccionadas() As IEnumerable(Of DataRow)
        ' Before any run there is no view, so an empty list is returned.
        If VistaID Is Nothing Then
            Return New List(Of DataRow)
        End If

        Dim lista As New List(Of DataRowView)
        ' FindRows returns every row with the id, so an id held twice, or shared by several rows,
        ' yields several rows.
        FilasSeleccionadas.ToList.ForEach(Sub(i) lista.AddRange(VistaID.FindRows(i)))
        Return lista.ConvertAll(Of DataRow)(Function(drv As DataRowView) drv.Row)
    End Function

    Public Function TablaElementosSeleccionados() As DataTable
        If Me.DataTable Is Nothing Then Return Nothing
        Dim Tabla As New DataTable()
        Tabla.Locale = CultureInfo.InvariantCulture
        For Each o As ObjetoConsulta In ObjetosConsulta()

            ' Returns Nothing rather than a partial table when any object was deleted or a
            ' dimension's alias column is missing from the result.
            If o.HaSidoBorrado Then Return Nothing

            ' Only non-pivoted dimensions become columns, so the table identifies each selected
            ' row by its dimension values alone.
            If (o.EsDimension And o.Pivotar = False) Then
                Dim c As DataColumn = DataTable.Columns(o.CampoAlias)
                If c Is Nothing Then Return Nothing
                Tabla.Columns.Add(c.ColumnName, c.DataType)

            End If

        Next

        For Each r As DataRow In DataRowsSeleccionadas()

            Dim nr As DataRow = Tabla.NewRow
            For Each c As DataColumn In Tabla.Columns
                nr(c) = r(c.ColumnName)
            Next
            Tabla.Rows.Add(nr)
        Next

        Return Tabla

    End Function

    ''' <summary>
    ''' Rows of dimension values, shaped like the output of TablaElementosSeleccionados, that
    ''' RecuperarSeleccion looks up in the next result.
    ''' </summary>
    Public Property SeleccionAnterior As DataTable

    Public Sub RecuperarSeleccion()

        ' With nothing to restore, the current selection is left untouched.
        If SeleccionAnterior Is Nothing Then Return
        If SeleccionAnterior.Rows.Count = 0 Then Return

        ' Only columns present in both tables form the key; if none remain, the current selection
        ' is also kept.
        Dim Columnas As DataColumn() = CType(SeleccionAnterior.Columns, IEnumerable).Cast(Of Object)().Select(Function(dc As Object) CType(dc, DataColumn)).Where(Function(dc As DataColumn) DataTable.Columns.Contains(dc.ColumnName)).ToArray()
        Dim Valores As Object()
        If Columnas.Count = 0 Then Return


        Using vista As New DataView(DataTable)
            ReDim Valores(0 To Columnas.Count - 1)
            ' Sorts on the key columns in the same order in which Valores is filled, as
            ' DataView.Find requires.
            vista.Sort = String.Join(",", Columnas.Select(Function(c) c.ColumnName))

            ' Cleared only here, after every early exit.
            _FilasSeleccionadas.Clear()
            Dim n As Integer = 0

            For Each r As DataRow In SeleccionAnterior.Rows
                Dim i As Integer = 0
                For Each c As DataColumn In Columnas
                    Valores(i) = r(c)
                    i += 1
                Next
                ' Example: with key columns Region and Year and an old row (Norte, 2021), Find
                ' gives the index of the first current row holding those values, or -1 if it is
                ' gone; only that first match is selected.
                Dim idr As Integer = vista.Find(Valores)
                If idr <> -1 Then
                    AgregarSeleccion(vista(idr))
                Else
                    n += 1
                End If
            Next

        End Using
    End Sub
#End Region

#Region "Funciones de uso general publicas"

    Public Function ClausulaWhereSeleccion(ByVal misDependencias As IEnumerable(Of Dependencia)) As IEnumerable(Of FiltroEntrada)
        If misDependencias Is Nothing Then Throw New SydadexArgumentoNulo("misDependencias")
        ' Objects that any dependency excludes are never turned into filters.
        Dim ocExceptuados As New List(Of ObjetoConsulta)()

        For Each d As Dependencia In misDependencias
            ocExceptuados.AddRange(d.ObjetosConsultasExceptuados)
        Next

        Dim ocs As New List(Of ObjetoConsulta)()
        ocs.AddRange(Me.ObjetosConsulta.Where(Function(o) o.FiltrarObjetoEfectivo And Not ocExceptuados.Contains(o)).Select(Function(o) o))

        Dim filtros As New List(Of FiltroEntrada)()
        Dim lds As IEnumerable(Of DataRow) = DataRowsSeleccionadas()
        If lds.Count = 0 Then Return filtros

        ' Iterates over a copy because matched objects are removed from ocs inside the loop.
        For Each oc As ObjetoConsulta In ocs.ToArray
            ' With hierarchies the first dimension gets no filter of its own here; it stays in ocs
            ' for the grouped filter below.
            If TieneJerarquias AndAlso PrimeraDimension Is oc Then Continue For
            If lds.Count = 1 Then
                filtros.Add(New FiltroEntrada(oc, lds))
                ocs.Remove(oc)
            Else
                ' Example: selected rows (Norte, 2020) and (Norte, 2021) give one distinct Region,
                ' so Region gets its own filter, while Year has two values and stays in ocs.
                If lds.Select(Function(r) r(oc.CampoAlias)).Distinct.ToArray.Count = 1 Then
                    filtros.Add(New FiltroEntrada(oc, lds))
                    ocs.Remove(oc)
                End If
            End If
        Next

        ' Objects whose values vary across the selected rows are combined: under the hierarchical
        ' first dimension if it remains, alone if only one remains, otherwise into one
        ' multi-object filter.
        If ocs.Count <> 0 Then
            If TieneJerarquias AndAlso ocs.Contains(PrimeraDimension) Then
                filtros.Add(New FiltroEntrada(PrimeraDimension, ocs, lds))
            ElseIf ocs.Count = 1 Then
                filtros.Add(New FiltroEntrada(ocs.First, lds))
            Else
                filtros.Add(New FiltroEntrada(ocs, lds))
            End If
        End If
        Return filtros

    End Function

    Public Sub CreaFiltroConsulta(ByVal fs As FiltrosConsultas)

        If fs Is Nothing Then Throw New SydadexArgumentoNulo("fs")
        ' Lazy query, evaluated again each time Count or First is called on it.
        Dim filtros = ObjetosConsulta.Where(Function(oo) oo.FiltrarObjetoEfectivo)

        Dim lds As IEnumerable(Of DataRow) = DataRowsSeleccionadas()

        If filtros.Count = 0 Then Return
        If lds.Count = 0 Then Return

        ' One filterable object with several rows becomes a single In filter listing each row's
        ' value, converted to String except nulls, which stay DBNull.
        If filtros.Count = 1 And lds.Count > 1 Then
            Dim f As FiltroConsulta = fs.NuevoFiltro
            f.ObjetoFiltrado = filtros.First.Objeto
            f.TipoOperador = TiposOperador.En
            Dim c As IEnumerable(Of Object) = lds.Select(Function(r) If(r.IsNull(filtros.First.CampoAlias), r(filtros.First.CampoAlias), CType(r(filtros.First.CampoAlias), String)))
            f.SetOperando(c)
            f.FiltroExploracion = True
            f.EsFiltroAdHoc = True

        Else
            Dim m As ClaseBase

            m = fs

            ' Several rows are joined under an OR union; with one row the filters attach directly
            ' to fs.
            If lds.Count > 1 Then
                m = fs.NuevaUnion(TiposUnionFiltros.OR)
                CType(m, FiltroConsulta).EsFiltroAdHoc = True
            End If

            For Each dr In lds

                Dim u As ClaseBase = m

                ' Several objects per row are grouped under an AND node, so 2 rows and 2 objects
                ' give OR(AND(a=1,b=x), AND(a=2,b=y)).
                If filtros.Count > 1 Then
                    u = fs.NuevoFiltroConsulta(TiposUnionFiltros.AND, m)
                    CType(u, FiltroConsulta).EsFiltroAdHoc = True
                End If

                For Each f As ObjetoConsulta In filtros
                    Dim filtro As FiltroConsulta = fs.NuevoFiltroConsulta(u)
                    filtro.ObjetoFiltrado = f.Objeto
                    filtro.TipoOperador = TiposOperador.Igual
                    filtro.SetOperando(dr(f.CampoAlias))
                    ' True only when one row and one object were selected, since only then does u
                    ' remain fs.
                    filtro.FiltroExploracion = (u Is fs)
                    filtro.EsFiltroAdHoc = True
                Next
            Next

        End If

    End Sub

#End Region

End Class
End Namespace
