''' <summary>
''' Shared entry points take a ConexionInfo, build the matching provider Conexion, and run a query,
''' a statement or a connection test. When AutentificacionWindows is set and a WCF security context
''' exists, the call runs as that caller's Windows identity; otherwise it runs as the process
''' identity. Impersonation wraps only the call on the Conexion and is reverted when the Using block
''' disposes the context. ExecuteNonQuery picks the provider with its own Select Case rather than
''' Conexion.Create, so a new provider must be added in both places.
''' </summary>
Public Class ConexionManager

    Public Shared Function ExecuteQuery(ci As ConexionInfo) As DataTable

        Dim CN = Conexion.Create(ci)
        Dim impersonatedUserIdentity = ImpersonateUser(ci)
        If impersonatedUserIdentity IsNot Nothing Then
            ' Opening the connection also happens inside this block, so integrated-security
            ' connection strings authenticate as the caller.
            Using impersonatedUserIdentity.Impersonate()
                ExecuteQuery = CN.ExecuteQuery()
            End Using
        Else
            ExecuteQuery = CN.ExecuteQuery()
        End If

    End Function

    Public Shared Function ExecuteNonQuery(ci As ConexionInfo) As Integer
        Dim CN As Conexion
        Select Case ci.Proveedor
            Case "ODBC"
                CN = New ConexionODBC(ci)
            Case "OleDB"
                CN = New ConexionOLEDB(ci)
            Case "SqlClient"
                CN = New ConexionSQLServer(ci)
            Case Else
                Throw New ApplicationException("Tecnología no soportada.")
        End Select


        Dim impersonatedUserIdentity = ImpersonateUser(ci)
        If impersonatedUserIdentity IsNot Nothing Then
            Using impersonatedUserIdentity.Impersonate()
                ExecuteNonQuery = CN.ExecuteNonQuery(ci.SQL)
            End Using
        Else
            ExecuteNonQuery = CN.ExecuteNonQuery(ci.SQL)
        End If

    End Function

    Public Shared Function TestConexion(ci As ConexionInfo) As Boolean
        Dim CN = Conexion.Create(ci)
        Dim impersonatedUserIdentity = ImpersonateUser(ci)
        If impersonatedUserIdentity IsNot Nothing Then
            Using impersonatedUserIdentity.Impersonate()
                TestConexion = CN.TestConexion()
            End Using
        Else
            TestConexion = CN.TestConexion()
        End If

    End Function


    ''' <summary>
    ''' Returns Nothing when Windows authentication is off or when no service security context is
    ''' present, for example outside a WCF operation.
    ''' </summary>
    Private Shared Function ImpersonateUser(ci As ConexionInfo) As System.Security.Principal.WindowsIdentity
        If ci.AutentificacionWindows Then
            If System.ServiceModel.ServiceSecurityContext.Current Is Nothing Then
                ImpersonateUser = Nothing
            Else
                ImpersonateUser = System.ServiceModel.ServiceSecurityContext.Current.WindowsIdentity
            End If
        Else
            ImpersonateUser = Nothing
        End If
    End Function

    Private Shared _nombresTablaOleDB As IEnumerable(Of String)
End Class
