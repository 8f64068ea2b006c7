' Decides what the application opens at startup, and also supplies the user name and a three-part
' version. The first command-line argument counts only if it is an absolute URI or an existing
' file; otherwise the most recently accessed entry in the recent-solutions history decides.
' ServidorDeArranque takes precedence, and SolucionDeArranque returns a file only when no server
' address resolves.
Namespace Comun
Public Class Deployment
    Public Shared Function UserName() As String
        ' Falls back to the process account name when My.User.Name is empty.
        If My.User.Name <> String.Empty Then
            UserName = My.User.Name
        Else
            UserName = Environment.UserName
        End If
    End Function

    Public Shared Function ApplicationVersion() As Version
        Dim ver = My.Application.Info.Version
        ' Drops the Revision part, so callers see only Major.Minor.Build.
        Return New Version(ver.Major, ver.Minor, ver.Build)
    End Function

    Public Shared Function ParametroArranque() As String

        Dim cadena As String = String.Empty
        ' Index 0 holds the executable path, so the startup parameter is at index 1.
        If Environment.GetCommandLineArgs.Count > 1 Then
            cadena = Environment.GetCommandLineArgs(1)
        End If
        If cadena <> String.Empty Then
            If System.Uri.IsWellFormedUriString(cadena, UriKind.Absolute) Then
                Return cadena
            Else
                If New System.IO.FileInfo(cadena).Exists Then
                    Return cadena
                End If
            End If
        End If
        Return String.Empty
    End Function
    Public Shared Function AbrirUltima() As Boolean
        Return dsSolucionesRecientes.AbrirUltima
    End Function

    Public Shared Function ServidorDeArranque() As Uri
        Dim cadena As String = ParametroArranque()
        If String.IsNullOrEmpty(cadena) Then
            'Intenta recuperar el último un servidor del historial
            Dim historial = dsSolucionesRecientes.Create.RECIENTES.Rows.Cast(Of dsSolucionesRecientes.RECIENTESRow)().OrderByDescending(Function(row) row.ULTIMO_ACCESO).FirstOrDefault
            ' File entries are skipped here and left for SolucionDeArranque.
            If Not historial Is Nothing AndAlso Not historial.ES_ARCHIVO Then
                cadena = historial.SOLUCION
            End If
        End If
        ' An empty string or a malformed history value gives Nothing, which SolucionDeArranque
        ' reads as "no server".
        If System.Uri.IsWellFormedUriString(cadena, UriKind.Absolute) Then
            Return New Uri(cadena)
        Else
            Return Nothing
        End If
    End Function
    Public Shared Function SolucionDeArranque() As System.IO.FileInfo
        If ServidorDeArranque() Is Nothing Then
            ' A parameter that reaches this point must be an existing file path, because a URI
            ' parameter would already have produced a server.
            If Not String.IsNullOrEmpty(ParametroArranque) Then
                Return New System.IO.FileInfo(ParametroArranque)
            Else
                'Intenta recuperar la última solución configurada del historial
                Dim historial = dsSolucionesRecientes.Create.RECIENTES.Rows.Cast(Of dsSolucionesRecientes.RECIENTESRow)().OrderByDescending(Function(row) row.ULTIMO_ACCESO).FirstOrDefault
                If Not historial Is Nothing AndAlso historial.ES_ARCHIVO Then
                    Dim solucion = New System.IO.FileInfo(historial.SOLUCION)
                    ' A remembered file that no longer exists is ignored, and the method returns
                    ' Nothing.
                    If solucion.Exists Then
                        Return solucion
                    End If
                End If
            End If
        End If
        Return Nothing
    End Function
End Class
End Namespace
