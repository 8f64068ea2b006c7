Imports System.Windows.Controls
Imports ValmeZo

Namespace Controls
    ''' <summary>
    ''' Editor of one kind of data source: its ModelProperty fields start from DataSource and are
    ''' written back on SaveModel; the connection is tested on a copy made from the fields.
    ''' </summary>
    Public MustInherit Class DataSourceBaseControl
        Inherits UserControl

        Private _DataSource As Sql.IDataSource

        Public Property DataSource As Sql.IDataSource
            Get
                Return _DataSource
            End Get
            Set(value As Sql.IDataSource)
                _DataSource = value
                DataContext = New ViewModelClon(Of Sql.IDataSource)(value, Me)
            End Set
        End Property

        ''' <summary>A new data source with the values being edited.</summary>
        Protected MustOverride Function CopiaDataSource() As Sql.IDataSource

        Public Sub TestConnection()
            Dim result = CopiaDataSource().TestConnection()
            If result.ResultType = ExecutionResultType.Correct Then UserInteraction.Box(result.Message) Else UserInteraction.Box(result)
        End Sub

    End Class

    ''' <summary>Asks for a connection string, starting from the data source's; Nothing when cancelled.</summary>
    Public Module DataSourceMethods
        Public Function ConfigurarCadenaConexion(ds As Sql.IDataSource) As String
            Return Paneles.PanelCampoTexto.PreguntarTexto(Language.Literals.ConnectionStringColon, Language.Literals.ConnectionString, ds.ConnectionString())
        End Function
    End Module
End Namespace
