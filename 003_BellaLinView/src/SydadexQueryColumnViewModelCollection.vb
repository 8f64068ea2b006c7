Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel.Reports

''' <summary>
''' The view models of a panel query's columns, one SydadexQueryColumnViewModel each.
''' </summary>
Public Class SydadexQueryColumnViewModelCollection
    Inherits QueryColumnViewModelCollection

    Public Sub New(columns As SydadexQueryColumnCollection)
        MyBase.New(columns, Function(c) New SydadexQueryColumnViewModel(DirectCast(c, SydadexQueryColumn)))
    End Sub

End Class

''' <summary>
''' The values a data-input cell of the column may take, and the window that asks for one.
''' </summary>
Partial Public Class SydadexQueryColumnViewModel

    Public ReadOnly Property EsIndicador As Boolean
        Get
            Return Column.EsIndicador
        End Get
    End Property

    ''' <summary>
    ''' A measure of the catalog, not one calculated in the query.
    ''' </summary>
    Public ReadOnly Property IsMeasureNotCalculated As Boolean
        Get
            Return Column.IsMeasure AndAlso Not Column.IsCalculated
        End Get
    End Property

    ''' <summary>
    ''' The values offered for the column: those it shows in its panel's result, or the first
    ''' column of the result of its values query.
    ''' </summary>
    Public ReadOnly Property ListaValores As IEnumerable(Of Object)
        Get
            If DataInputType = ColumnDataInputType.ResultadoDeOtraConsulta Then
                If String.IsNullOrEmpty(Column.ValuesSql) OrElse Panel()?.Dashboard Is Nothing Then Return {}
                Return Panel.Dashboard.ExecuteQuery(Column.ValuesSql).Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToList
            End If
            Dim table = Panel()?.DataTable
            If table Is Nothing OrElse Not table.Columns.Contains(Column.AliasInterno) Then Return {}
            Return table.Rows.Cast(Of DataRow).Select(Function(r) r(Column.AliasInterno)).Distinct.ToList
        End Get
    End Property

    ''' <summary>
    ''' Asks the value of a data-input cell: a row of the column's values query, or of its
    ''' panel's query when it is linked to the column. The parameter is the grid's cell.
    ''' </summary>
    Private Shared Sub AbrirDataInputWindow(parameter As Object)
        Dim cell = TryCast(parameter, DevExpress.Xpf.Grid.GridCellData)
        Dim viewModel = TryCast(cell?.Column?.DataContext, SydadexQueryColumnViewModel)
        Dim row = TryCast(cell?.RowData?.Row, DataRowView)
        Dim dashboard = viewModel?.Panel()?.Dashboard
        If row Is Nothing OrElse dashboard Is Nothing Then Exit Sub
        Dim column = viewModel.Column
        Dim sql = If(column.DataInputType = ColumnDataInputType.ResultadoDeOtraConsulta, column.ValuesSql, column.Query.SydadexSqlSinGuids)
        Dim chosen = DorsaVel.Paneles.PanelValores.Mostrar(dashboard.Catalogo, sql)
        If chosen Is Nothing Then Exit Sub
        row(column.AliasInterno) = If(chosen.Table.Columns.Contains(column.AliasInterno), chosen(column.AliasInterno), chosen(0))
    End Sub

End Class
