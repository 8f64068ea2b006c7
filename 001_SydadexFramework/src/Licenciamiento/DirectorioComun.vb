' Finds the per-user roaming folder that holds shared files such as the licence and proxy XML,
' creating it when it is missing. Each helper returns Nothing when the folder cannot be created.
Namespace Licenciamiento
Public Class DirectorioComun

    Public Shared Function DirectorioCommon() As IO.DirectoryInfo
        Dim di As New IO.DirectoryInfo(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Sydadex Classic\Common"))
        If Not di.Exists Then
            Try
                di.Create()
            Catch ex As Exception
                Return Nothing
            End Try
        End If
        Return di
    End Function

    Public Shared Function LicenciaFilename() As IO.FileInfo
        ' DirectorioCommon runs twice here, and each run may try to create the folder; the
        ' returned FileInfo may point at a file that does not exist yet.
        If DirectorioCommon() IsNot Nothing Then
            Return New IO.FileInfo(IO.Path.Combine(DirectorioCommon().FullName, "licencia.xml"))
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function ProxyFilename() As IO.FileInfo
        If DirectorioCommon() IsNot Nothing Then
            Return New IO.FileInfo(IO.Path.Combine(DirectorioCommon().FullName, "proxy.xml"))
        Else
            Return Nothing
        End If
    End Function

End Class
End Namespace
