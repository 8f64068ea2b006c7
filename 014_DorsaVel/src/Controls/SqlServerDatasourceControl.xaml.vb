' Edits a SQL Server data source through bound server, database, credential and
' integrated-security settings. CopiaDataSource gives the base control a new DatasourceSqlServer
' built from these values.
Namespace Controls
Partial Public Class SqlServerDatasourceControl
    Inherits DataSourceBaseControl

    Private _IntegratedSecurity As Boolean

    <ModelProperty> Public Property Server As String
    <ModelProperty> Public Property DatabaseName As String
    <ModelProperty>
    Public Property IntegratedSecurity As Boolean
        Get
            Return _IntegratedSecurity
        End Get
        Set(ByVal value As Boolean)
            ' Switching integrated security on clears any stored user name and password. Switching
            ' it off leaves them empty until they are entered again.
            If value Then
                Username = Nothing
                Password = Nothing
            End If
            _IntegratedSecurity = value
        End Set
    End Property
    <ModelProperty> Public Property Username As String
    <ModelProperty> Public Property Password As String

    Public Sub New()
        DataSource = New DatasourceSqlServer
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' A new instance built from the current fields, so changes made to the copy do not reach
    ''' DataSource.
    ''' </summary>
    Protected Overrides Function CopiaDataSource() As Sql.IDataSource
        Return New DatasourceSqlServer() With {
            .Server = Server,
            .DatabaseName = DatabaseName,
            .Username = Username,
            .Password = Password,
            .IntegratedSecurity = IntegratedSecurity
                  }
    End Function

End Class
End Namespace
