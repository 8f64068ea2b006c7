Imports System.Windows.Controls
Imports ValmeZo

Namespace Controls
    ''' <summary>Read-only grid of the first MaxRows rows that Query returns from DataSource.</summary>
    Public Class ControlVerValoresTabla
        Inherits DataGrid

        Public Shared ReadOnly DataSourceProperty As DependencyProperty = DependencyProperty.Register("DataSource", GetType(Sydadex.Sql.IDataSource), GetType(ControlVerValoresTabla))
        Public Shared ReadOnly QueryProperty As DependencyProperty = DependencyProperty.Register("Query", GetType(String), GetType(ControlVerValoresTabla))
        ''' <summary>
        ''' The default of 1000000 rows means that in practice nothing is cut unless MaxRows is set
        ''' lower.
        ''' </summary>
        Public Shared ReadOnly MaxRowsProperty As DependencyProperty = DependencyProperty.Register("MaxRows", GetType(Integer), GetType(ControlVerValoresTabla), New PropertyMetadata(1000000))

        Public Sub New()
            IsReadOnly = True
            AutoGenerateColumns = True
            SelectionMode = DataGridSelectionMode.Single
        End Sub

        Public Property DataSource As Sydadex.Sql.IDataSource
            Get
                Return CType(GetValue(DataSourceProperty), Sydadex.Sql.IDataSource)
            End Get
            Set(value As Sydadex.Sql.IDataSource)
                SetValue(DataSourceProperty, value)
            End Set
        End Property

        Public Property Query As String
            Get
                Return CStr(GetValue(QueryProperty))
            End Get
            Set(value As String)
                SetValue(QueryProperty, value)
            End Set
        End Property

        Public Property MaxRows As Integer
            Get
                Return CInt(GetValue(MaxRowsProperty))
            End Get
            Set(value As Integer)
                SetValue(MaxRowsProperty, value)
            End Set
        End Property

        ''' <summary>Runs the query again and shows its first MaxRows rows.</summary>
        Public Sub Actualizar()
            ' The whole result is fetched first; the row limit is applied afterwards on the
            ' returned table.
            Dim table = DataSource.ExecuteSelect(Query)
            ' Rows are removed from the last one down to index MaxRows, so indexes not yet visited
            ' do not shift. For example, 5 rows with MaxRows 3 removes rows 4 and 3 and keeps 3.
            ' With 3 rows or fewer the loop does not run.
            For i = table.Rows.Count - 1 To MaxRows Step -1
                table.Rows.RemoveAt(i)
            Next
            ' AutoGenerateColumns builds one column per table column from this view.
            ItemsSource = table.DefaultView
        End Sub

    End Class
End Namespace
