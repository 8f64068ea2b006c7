' Edits a generic data source whose only setting is a connection string. The string is edited on a
' fresh DatasourceGeneric built from the current value, and is copied back only when the editor
' returns one.
Namespace Controls
Partial Public Class GenericDatasourceControl
    Inherits DataSourceBaseControl

    <ModelProperty> Public Property ConnectionString As String

    Public Sub New()
        DataSource = New DatasourceGeneric()
        InitializeComponent()
    End Sub

    Public ReadOnly Property EditConnectionStringCommand As New Comando(AddressOf EditarCadenaConexion)

    Private Sub EditarCadenaConexion()
        ' The editor gets a new copy rather than DataSource, so a cancelled edit leaves the
        ' control's own data untouched.
        Dim RESULT As String = DataSourceMethods.ConfigurarCadenaConexion(CopiaDataSource())
        ' Nothing means no change. Otherwise the DataContext must be a Clon, or the cast throws.
        If RESULT IsNot Nothing Then
            ConnectionString = RESULT
            CType(DataContext, Clon).NotifySomePropertiesMightHaveChanged()
        End If
    End Sub

    Protected Overrides Function CopiaDataSource() As Sql.IDataSource
        Return New DatasourceGeneric() With {
            .ConnectionString = ConnectionString
        }
    End Function

End Class
End Namespace
