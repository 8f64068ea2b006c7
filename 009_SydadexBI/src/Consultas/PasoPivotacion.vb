' Reshapes a query result so that dimensions marked Pivotar become column groups. Each distinct
' combination of pivoted values gets its own copy of every indicator column, and the output keeps
' one row per distinct combination of the remaining dimensions. The constructor gathers the
' conditional formats and the first non-pivoted dimension once, and PivotarTabla does the
' reshaping. PivotarTabla also records the sorted pivot combinations that NombreColumnaPivotada
' reads, so names are available only after a call that actually pivoted. Deduplication and lookups
' rely on DataView.Find over views sorted by every key column in order.
Imports Sydadex.Framework.Reflection


Namespace Consultas
Public Class PasoPivotacion
    ''' <summary>
    ''' Gathered once in the constructor from every query object whose type is not Ninguno.
    ''' </summary>
    Private FormatosCondicionales As New List(Of FormatoCondicional)
    ''' <summary>
    ''' PasoPivotacion. 
    ''' </summary>
    ''' <param name="c">Consulta. </param>
    Sub New(ByVal c As Consulta)
        Me.Consulta = c

        For Each oc As ObjetoConsulta In ObjetosConsulta()
            If oc.FormatosCondicionales IsNot Nothing Then
                For Each FormatoCondicional As FormatoCondicional In oc.FormatosCondicionales
                    FormatosCondicionales.Add(FormatoCondicional)
                Next
            End If
        Next
        ' Hierarchy checks look only at this dimension; Jerarquias returns an empty list when it
        ' or its hierarchies are Nothing.
        PrimeraDimension = ObjetosConsulta().Where(Function(o) o.TipoObjeto = Catalogos.TiposObjetos.ObjetoDimension And Not o.Pivotar).FirstOrDefault
    End Sub

    Private PrimeraDimension As ObjetoConsulta, Consulta As Consulta
    Function ObjetosConsulta() As IEnumerable(Of ObjetoConsulta)
        Return Consulta.ObjetosConsulta.Where(Function(o) o.TipoObjeto <> Catalogos.TiposObjetos.Ninguno).Select(Function(o) o)
    End Function
    ''' <summary>
    ''' Pivota los objetos definidos como Pivote para dejar columnas combinando los valores de dichos objetos
    ''' </summary>
    ''' <param name="tabla">Tabla a pivotar</param>
    ''' <returns>Tabla pivotada</returns>
    Friend Function PivotarTabla(ByVal Tabla As DataTable) As DataTable
        ' Cleared first so a call that returns the table unpivoted leaves ColumnasPivotadas as
        ' Nothing.
        _ColumnasPivotadas = Nothing
        'Recogemos las columnas que condicionan la nueva tabla pivotada
        Dim ColumnaTablaSinPivote As New List(Of String), ColumnaTablaPivote As New List(Of String), indicadores As New List(Of ObjetoConsulta)
        For Each oc As ObjetoConsulta In ObjetosConsulta()
            If oc.EsDimension Then
                If oc.Pivotar Then
                    ColumnaTablaPivote.Add(oc.CampoAlias)
                Else
                    ColumnaTablaSinPivote.Add(oc.CampoAlias)
                    ' A separate ordering column becomes part of the row key and the sort, so rows
                    ' differing only in it stay apart.
                    If oc.CampoAliasOrdenacion <> oc.CampoAlias Then
                        ColumnaTablaSinPivote.Add(oc.CampoAliasOrdenacion)
                    End If
                End If
            ElseIf oc.EsIndicador Then
                indicadores.Add(oc)
            End If
        Next
        ' With nothing to pivot, the input table is returned unchanged.
        If ColumnaTablaPivote.Count = 0 Then
            Return Tabla
        Else
            ' Pivoting is refused when the first non-pivoted dimension has hierarchies.
            If TieneJerarquias() Then Throw New NotSupportedException

            'Creamos una tabla sólo con las columnas que condicionan la pivotación
            Dim TableSinPivote As New System.Data.DataTable()
            TableSinPivote.Locale = Globalization.CultureInfo.InvariantCulture
            ' The view is sorted on all columns in column order, so AgregaRegistroUnico and the
            ' key built below can call DataView.Find with values in that same order.
            For Each cc As String In ColumnaTablaSinPivote
                TableSinPivote.Columns.Add(cc, Tabla.Columns(cc).DataType)
                If TableSinPivote.Columns.Count = 1 Then
                    TableSinPivote.DefaultView.Sort &= cc
                Else
                    TableSinPivote.DefaultView.Sort &= "," & cc
                End If
            Next
            Dim TablePivote As New System.Data.DataTable()
            TablePivote.Locale = Globalization.CultureInfo.InvariantCulture

            For Each cc As String In ColumnaTablaPivote
                TablePivote.Columns.Add(cc, Tabla.Columns(cc).DataType)
                If TablePivote.Columns.Count = 1 Then
                    TablePivote.DefaultView.Sort &= cc
                Else
                    TablePivote.DefaultView.Sort &= "," & cc
                End If
            Next
            ' With no row dimensions, a single empty row stands for the whole output, so every
            ' pivot combination lands in that row. The source key then holds only the pivot
            ' values.
            If TableSinPivote.Columns.Count = 0 Then
                'No tenemos ninguna dimension que condicione la pivotacion
                TableSinPivote.Rows.Add(TableSinPivote.NewRow)
                Tabla.DefaultView.Sort = TablePivote.DefaultView.Sort
            Else
                ' This changes the sort of the caller's table view. The key order is row
                ' dimensions then pivot dimensions, which matches the clave array filled below.
                Tabla.DefaultView.Sort = TableSinPivote.DefaultView.Sort & "," & TablePivote.DefaultView.Sort
            End If


            'Recorremos la tabla y agregamos los nuevos datos
            For Each dr As DataRow In Tabla.Rows
                If TableSinPivote.Columns.Count <> 0 Then AgregaRegistroUnico(TableSinPivote, dr)
                AgregaRegistroUnico(TablePivote, dr)
            Next
            ' Each combination number nc from 1 to the count adds one column per indicator and per
            ' non-deleted indicator format, named by CampoAlias(nc). For example, 3 combinations
            ' and 2 indicators give 6 indicator columns.
            TableSinPivote.Columns.Add("bi_idxxx", GetType(Integer))
            Dim cuantasColumnasPivote As Integer = TablePivote.Rows.Count
            For nc As Integer = 1 To cuantasColumnasPivote
                For Each ooo As ObjetoConsulta In indicadores
                    Dim ColumnaIndicador As String = ooo.CampoAlias(nc)

                    TableSinPivote.Columns.Add(ColumnaIndicador, Tabla.Columns(ooo.CampoAlias).DataType)
                Next
                For Each fc As FormatoCondicional In FormatosCondicionales
                    If fc.FormatosCondicionales.ObjetoConsulta.EsIndicador Then
                        If fc.HaSidoBorrado Then
                            Continue For
                        Else
                            TableSinPivote.Columns.Add(fc.CampoAlias(nc), Tabla.Columns(fc.CampoAlias).DataType)
                        End If
                    End If
                Next
            Next
            ' Formats on non-indicator objects get a single unnumbered column, because they do not
            ' vary by pivot combination.
            For Each fc As FormatoCondicional In FormatosCondicionales
                If Not fc.FormatosCondicionales.ObjetoConsulta.EsIndicador Then
                    If fc.HaSidoBorrado Then
                        Continue For
                    Else
                        TableSinPivote.Columns.Add(fc.CampoAlias, Tabla.Columns(fc.CampoAlias).DataType)
                    End If
                End If
            Next
            Dim clave(ColumnaTablaSinPivote.Count + ColumnaTablaPivote.Count - 1) As Object
            Dim iFilaSinPivote As Integer = 0 'Para poner el identificador
            Dim iFilaPivote As Integer = 0
            ' Output rows are visited in sorted order, so bi_idxxx numbers them 1, 2, 3 in that
            ' order rather than in insertion order.
            For Each drSinPivote As DataRowView In TableSinPivote.DefaultView
                For ip As Integer = 0 To ColumnaTablaSinPivote.Count - 1
                    clave(ip) = drSinPivote(ip)
                Next

                iFilaSinPivote += 1
                drSinPivote("bi_idxxx") = iFilaSinPivote

                iFilaPivote = 0
                'Buscaremos primero la fila con indicadores (que existe) para poder copiar los formatos condicionales
                For Each drPivote As DataRowView In TablePivote.DefaultView
                    iFilaPivote += 1
                    For ip As Integer = 0 To ColumnaTablaPivote.Count - 1
                        clave(ColumnaTablaSinPivote.Count + ip) = drPivote(ip)
                    Next
                    ' A combination with no source row leaves its cells DBNull in this output row.
                    Dim pos As Integer = Tabla.DefaultView.Find(clave)
                    If pos <> -1 Then
                        For Each oo As ObjetoConsulta In indicadores
                            drSinPivote(oo.CampoAlias(iFilaPivote)) = Tabla.DefaultView(pos)(oo.CampoAlias)
                        Next
                        For Each fc As FormatoCondicional In FormatosCondicionales
                            If fc.HaSidoBorrado Then Continue For

                            If fc.FormatosCondicionales.ObjetoConsulta.EsIndicador Then
                                drSinPivote(fc.CampoAlias(iFilaPivote)) = Tabla.DefaultView(pos)(fc.CampoAlias)
                            Else
                                ' Copied from the first pivot combination that has a source
                                ' row.
                                If IsDBNull(drSinPivote(fc.CampoAlias)) Then drSinPivote(fc.CampoAlias) = Tabla.DefaultView(pos)(fc.CampoAlias)
                            End If
                        Next
                    End If
                Next
            Next
            _ColumnasPivotadas = TablePivote.DefaultView
            Return TableSinPivote
        End If
    End Function

    ReadOnly Property ColumnasPivotadas As DataView

    ''' <summary>
    ''' A nonzero count converts to True.
    ''' </summary>
    Public Function TieneJerarquias() As Boolean
        Return Jerarquias().Count
    End Function

    Public Function Jerarquias() As IEnumerable(Of JerarquiaConsulta)
        If (PrimeraDimension IsNot Nothing) AndAlso (PrimeraDimension.JerarquiasConsulta IsNot Nothing) Then
            Return PrimeraDimension.JerarquiasConsulta
        Else
            Return New List(Of JerarquiaConsulta)

        End If
    End Function

    ''' <summary>
    ''' Adds the row's values for the table's columns as a new row only when Find does not already
    ''' locate that key, keeping one row per distinct combination. The table's view sort must cover
    ''' all its columns for this to work.
    ''' </summary>
    Private Shared Function AgregaRegistroUnico(ByVal TablaOrdenada As DataTable, ByVal r As DataRow) As Boolean

        Dim ComprobationView As DataView = TablaOrdenada.DefaultView
        Dim Clave(TablaOrdenada.Columns.Count - 1) As Object
        For ci As Integer = 0 To TablaOrdenada.Columns.Count - 1
            Dim c As System.Data.DataColumn = TablaOrdenada.Columns(ci)
            Clave(ci) = r(c.ColumnName)
        Next
        If ComprobationView.Find(Clave) = -1 Then
            TablaOrdenada.Rows.Add(Clave)
        End If

    End Function

    ''' <summary>
    ''' Joins the values of the i-th pivot combination (zero-based, in sorted order) with single
    ''' spaces; for example, values North and 2 give "North 2".
    ''' </summary>
    Public Function NombreColumnaPivotada(ByVal i As Integer) As String
        Dim ret As String = ""
        Dim v As DataRowView = Me.ColumnasPivotadas(i)
        For Each dc As DataColumn In Me.ColumnasPivotadas.Table.Columns
            ret = ret & v(dc.ColumnName) & " "
        Next
        Return ret.TrimEnd()
    End Function
End Class
End Namespace
