Namespace Controls
Partial Public Class SqlServerFileDatasourceControl
    Inherits DataSourceBaseControl

    ''' <summary>
    ''' These five string properties match DatasourceSqlServerFile one for one, and CopiaDataSource
    ''' reads them, so a new field must be added in both places.
    ''' </summary>
    <ModelProperty> Public Property Attach As String
    <ModelProperty> Public Property DatabaseName As String
    <ModelProperty> Public Property Server As String
    <ModelProperty> Public Property Download As String
    <ModelProperty> Public Property DownloadDirectory As String

    Public Sub New()
        ' This instance is set before InitializeComponent, but CopiaDataSource builds its result
        ' only from the properties above.
        DataSource = New DatasourceSqlServerFile
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns a new DatasourceSqlServerFile built from the edited fields, not the instance created
    ''' in the constructor.
    ''' </summary>
    Protected Overrides Function CopiaDataSource() As Sql.IDataSource
        ' Values are assigned as they stand, so Nothing or empty strings pass through unchecked.
        Return New DatasourceSqlServerFile With {
            .Attach = Attach,
            .DatabaseName = DatabaseName,
            .Server = Server,
            .Download = Download,
            .DownloadDirectory = DownloadDirectory
              }
    End Function

End Class
End Namespace
