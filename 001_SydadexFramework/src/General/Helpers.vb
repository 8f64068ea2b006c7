' Gathers small shared utilities: the build time of the running assembly, a machine-wide data
' folder and the default server setting stored in it, clearing a DataSet, a guard that throws
' SydadexException, and an XML download. Failures in the lookups and the download are swallowed
' and become a fallback value or Nothing.
Namespace General
''' <summary>
''' Punto común para agrupar más funciones habituales
''' </summary>
Public NotInheritable Class Helpers

    Public Shared Function FechaEnsamblado() As Date
        Try
            ' Uses the last write time of the executing assembly's file; any failure returns a
            ' fixed fallback date.
            Return System.IO.File.GetLastWriteTime(System.Reflection.Assembly.GetExecutingAssembly().Location)

        Catch ex As Exception
            Return New Date(2013, 1, 1)
        End Try
    End Function

    Public Shared ReadOnly Property MachineDirectory As IO.DirectoryInfo
        Get
            Try
                Dim di = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData).ToDirectoryInfo()
                Return (di).CombineDirectory("Sydadex Classic")
            Catch
                Return Nothing
            End Try
        End Get
    End Property

    Public Shared ReadOnly Property DefaultSydadexServer As String
        Get
            Dim defaultValue = "http://sydadex"
            Try
                ' If MachineDirectory is Nothing this throws, and the Catch turns that into the
                ' default value; on first use the file is created holding the default, so later
                ' edits to the file change what is returned.
                Dim defaultFi = MachineDirectory.Combine("DefaultServer.txt")
                If Not defaultFi.Exists Then
                    MachineDirectory.CreateIfNotExists()
                    defaultFi.WriteAllText(defaultValue)
                End If
                Return defaultFi.ReadAllText()
            Catch ex As Exception
                Return defaultValue
            End Try
        End Get
    End Property

    Public Shared Sub LimipiarDataset(ByVal ds As DataSet)
        ' Constraints are turned off first so the tables can be emptied in any order without
        ' breaking relations between them; they stay off after the call.
        ds.EnforceConstraints = False
        For Each t In ds.Tables
            t.rows.clear()
        Next
    End Sub

    Public Shared Sub VerificaQue(b As Boolean, msg As String)
        If Not b Then Throw New SydadexException(msg)
    End Sub

    ''' <summary>
    ''' Descarga un XML de una URL
    ''' </summary>
    ''' <param name="url">URL del XML</param>
    ''' <returns>un XMLDocument</returns>
    Public Shared Function DescargarXML(url As String) As Xml.XmlDocument
        Dim xdoc As New Xml.XmlDocument

        Try
            Dim proxy As Net.WebProxy = System.Net.WebRequest.DefaultWebProxy
            proxy.UseDefaultCredentials = True
            Using web As New Net.WebClient With {.Proxy = proxy}
                Using stt As IO.Stream = web.OpenRead(url)
                    Using reader = New System.Xml.XmlTextReader(stt)
                        ' A null resolver stops the reader from fetching external DTDs or entities
                        ' named in the downloaded document.
                        reader.XmlResolver = Nothing
                        xdoc.Load(reader)
                    End Using
                End Using
            End Using
            Return xdoc
        Catch ex As Exception
            Return Nothing

        End Try
    End Function
End Class
End Namespace
