Imports Microsoft.Data.ConnectionUI

Namespace Comun
    ''' <summary>
    ''' Elige la cadena de conexión de un proveedor de datos con el diálogo de conexión de Visual Studio.
    ''' Cada proveedor (UIProveedorSql, UIProveedorOdbc, UIProveedorOleDb) fija su origen y su proveedor.
    ''' </summary>
    Friend MustInherit Class UIProveedor

        Public MustOverride Function DataSource() As DataSource
        Public MustOverride Function DataProvider() As DataProvider

        Public Shared Function Create(ByVal tipo As BI.Recursos.TiposProveedor) As UIProveedor
            Select Case tipo
                Case BI.Recursos.TiposProveedor.OleDB
                    Return New UIProveedorOleDb
                Case BI.Recursos.TiposProveedor.ODBC
                    Return New UIProveedorOdbc
                Case Else
                    Return New UIProveedorSql
            End Select
        End Function

        Public Function Nombre() As String
            Return DataProvider.DisplayName
        End Function

        ''' <summary>Devuelve la cadena elegida, o String.Empty si se cancela el diálogo.</summary>
        Public Function SeleccionarConnectionString() As String
            Using dlg As New DataConnectionDialog
                If DataSource() IsNot Nothing Then dlg.DataSources.Add(DataSource)
                dlg.SelectedDataSource = DataSource()
                dlg.SelectedDataProvider = DataProvider()
                If DataConnectionDialog.Show(dlg) = DialogResult.OK Then
                    Return dlg.ConnectionString
                End If
            End Using
            Return String.Empty
        End Function
    End Class
End Namespace
