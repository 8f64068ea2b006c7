Imports System.IO
Imports System.Reflection
Imports System.Text
Imports Sydadex.Sql

''' <summary>
''' Commands are methods of the given program type that carry a DescriptionAttribute. Execute picks
''' one by name and argument count and invokes it on this instance, and HelpText lists the same set.
''' </summary>
Public MustInherit Class ConsoleProgram
    Private ReadOnly _ProgramType As Type

    Public Sub New(ByVal programType As Type)
        Me._ProgramType = programType
    End Sub

    ''' <summary>
    ''' Ejecuta el programa de consola con los argumentos correspondientes.
    ''' </summary>
    Public Sub Execute(ByVal args As IEnumerable(Of String))
        ConsoleOutput.WriteLineYellow(Version)
        ConsoleOutput.WriteLine("")

        ' The first argument names the command and the rest become its positional arguments; with
        ' no arguments the command is Nothing, so help is shown.
        Dim Command = args.FirstOrDefault
        args = args.Skip(1).ToList

        Dim m = GetMethod(Command, args)

        If m Is Nothing Then
            'Salimos y pintamos un resumen de los parámetros
            Help()

            Return
        End If

        Try
            ' Every argument reaches the method as a string, so a parameter of another type makes
            ' Invoke throw. Any exception is caught here and only its message is printed.
            m.Invoke(Me, args.ToArray)
        Catch ex As Exception
            ConsoleOutput.WriteLineError(ex.EfectiveMessage)
        End Try
    End Sub

    ''' <summary>
    ''' Nombre de un método por su Description Attribute.
    ''' </summary>
    Public Function GetMethod(ByVal command As String, Optional ByVal args As IEnumerable(Of String) = Nothing) As MethodInfo
        If command Is Nothing Then
            Return Nothing
        End If
        ' The name and the parameter count must both match, and null args counts as zero. For
        ' example, "export a b" finds only a two-parameter method named export; among several
        ' candidates the first one wins.
        Return Me.Methods.Where(Function(m) m.Name.EsEquivalente(command) AndAlso m.GetParameters.Count = args.EmptyIfNull.Count).FirstOrDefault
    End Function

    Public Function Methods() As IEnumerable(Of MethodInfo)
        Return _ProgramType.GetMethodsWithAttribute(Of DescriptionAttribute)
    End Function

    Public Function HelpText() As String
        Dim txt As New StringBuilder

        Dim FilePath = _ProgramType.Assembly.Location.ToFileInfo

        txt.AppendLine()
        txt.AppendLine($"Modo de uso: {FilePath.NameWithoutExtension}.exe <command>")
        txt.AppendLine()
        txt.AppendLine("donde <command> es uno de los siguientes:")
        txt.AppendLine()

        For Each m In Me.Methods
            ' Each help line is the lowercased method name followed by every parameter in angle
            ' brackets, e.g. "import <path>: " plus the description.
            Dim CommandNames As New List(Of String) From {m.Name.ToLower}
            CommandNames.AddRange(m.GetParameters.Select(Function(p) $"<{p.Name}>"))
            Dim FullCommand = CommandNames.Join(" ")

            txt.AppendLine(($"{FullCommand}: {m.DescriptionAttribute}").Tabulado)
        Next

        Return txt.ToString
    End Function

    Public Function EngineContext() As EngineContext
        Return New EngineContext With {.IsConsole = True}
    End Function

    Public Function Version() As String
        ' Shows the assembly version followed by the description of the running processor
        ' architecture in parentheses.
        Dim assVersion = $"{_ProgramType.AssemblyVersion.DisplayString} ({Device.RunningProcessorArchitecture.DescriptionAttribute})"
        Return $"{_ProgramType.Assembly.Description} {assVersion}"
    End Function

    Public Function [UpdateRelease]() As UpdateRelease
        'La Url se encuentra en el fichero UPDATES
        Dim updatesPath = _ProgramType.Assembly.Location.ToFileInfo.Directory.Combine("UPDATES")
        If Not updatesPath.Exists Then
            ConsoleOutput.WriteLineError(String.Format(Language.Literals.TheFileParameterBetweenQuotesDoesNotExists, updatesPath.FullName))
            Return Nothing
        End If

        ' The null-conditional leaves baseUrl as Nothing when the file can't be deserialized.
        Dim baseUrl = updatesPath.TrySydadexDeserialize(Of UpdateInfo)?.UpdatesLocation.ToUri
        Return LastUpdateAvailable(baseUrl)
    End Function

    Public Function LastUpdateAvailable(ByVal baseUrl As Uri) As UpdateRelease
        Try
            Dim RealeasesUrl = baseUrl.CombineUrl("RELEASES")
            ' RELEASES is read as text and its last line is taken as the newest release, so an
            ' empty list throws and lands in the Catch.
            Dim LastVersion = RealeasesUrl.DownloadString(0).Lineas.Last
            ' The architecture is always x64, whatever the current process runs on.
            Dim NewUri = New UpdateRelease(RealeasesUrl, LastVersion, Architectures.x64)

            Return NewUri
        Catch ex As Exception
            ConsoleOutput.WriteLineError(ex)
            Return Nothing
        End Try
    End Function

    'Mostrar el help
    Public Overridable Sub Help()
        ConsoleOutput.WriteLine(Me.HelpText)
    End Sub

    'Actualizar el programa
    Public Overridable Sub Update()
        Dim LastVersion = Me.UpdateRelease
        If LastVersion Is Nothing Then
            ConsoleOutput.WriteLineError("No se ha podido comprobar si existen actualizaciones.")
            Return
        End If

        ' The version is compared with the assembly of this instance's runtime type.
        If LastVersion.Version.IsEqualVersion(Me.GetType.AssemblyVersion) Then
            ConsoleOutput.WriteLineGreen("La última versión ya está instalada.")
            Return
        End If

        ConsoleOutput.WriteLineYellow($"Descargando última versión ({LastVersion.Uri})...")

        Dim InstallPkgFile = LastVersion.Download
        ConsoleOutput.WriteLineYellow($"Descargado: {InstallPkgFile.FullName}")
        Dim cmd = "cmd.exe"
        ' The package path is double-quoted so that spaces survive cmd /c. The process is started
        ' without waiting for it.
        Process.Start(cmd, "/c " & InstallPkgFile.FullName.EntrecomillaDoble)
    End Sub
End Class
