' Resolves the application's folder tree. Name selects a test, development or normal folder name,
' and the machine, temp, user configuration and local data folders are built from it.
' ConfigurationDirectory prefers a machine-configured folder over the default one. For
' administrator and server products, the default configuration folder is the folder of
' Files.Machine, so the two classes depend on each other. LocalDataDirectory is computed once and
' cached.
Imports System.IO
Imports Sydadex.Sql
Imports ValmeZo.Config

Public MustInherit Class SydadexDirectories
    Implements iStatic
    Public Shared ReadOnly Property Name As String
        Get
            ' Testing is checked before development, so a test run under a development build still
            ' gets "Sydadex Test".
            If Sydadex.Sql.CurrentDomain.IsTesting Then Return "Sydadex Test"
            If EntryAssembly.IsDevelopment Then Return "Sydadex Dev"
            Return "Sydadex"
        End Get
    End Property
    Public Shared ReadOnly Property MachineDirectory As DirectoryInfo
        Get
            Return Directories.CommonApplicationData.CombineExistingDirectory(Name)
        End Get
    End Property
    Public Shared ReadOnly Property TempDirectory As DirectoryInfo
        Get
            Return Directories.TempDirectory.CombineExistingDirectory(Name)
        End Get
    End Property
    Public Shared ReadOnly Property ConfigurationDirectory As DirectoryInfo
        Get
            ' Every configuration-based path, including those in Files, follows this switch.
            If Machine.UseMachineConfiguration Then Return Machine.ConfigurationDirectory
            Return DefaultConfigurationDirectory
        End Get
    End Property
    Public Shared ReadOnly Property DefaultConfigurationDirectory As DirectoryInfo
        Get
            Dim r As DirectoryInfo
            ' For these two products, Files.Machine lives in MachineDirectory, so their
            ' configuration shares the machine folder instead of a per-user one.
            If EntryAssembly.Product.IsIn({SydadexProducts.SydadexAdministrator, SydadexProducts.SydadexServer}) Then
                r = Files.Machine.Directory
            Else
                r = Directories.UserApplicationDataDirectory.CombineExistingDirectory(Name)
            End If
            ' The folder is created here so callers can write files into it directly.
            r.CreateIfNotExists
            Return r
        End Get
    End Property
    Public Shared ReadOnly Property BakDirectory As DirectoryInfo
        Get
            ' This follows ConfigurationDirectory, so it moves with the machine-configuration
            ' switch.
            Return ConfigurationDirectory.EngineContext.BakDirectory
        End Get
    End Property
    Private Shared _LocalDataDirectory As DirectoryInfo
    Public Shared ReadOnly Property LocalDataDirectory As DirectoryInfo
        Get
            ' The result is cached for the whole run, so later changes to the configuration folder
            ' do not move it.
            If _LocalDataDirectory Is Nothing Then
                Dim d As DirectoryInfo
                Dim s = "info"
                ' An entry assembly in "...\app-2\" stores data in "...\info" beside the app
                ' folder. A tool "Tool.exe" elsewhere uses "info-Tool" under the default
                ' configuration folder, keeping tools apart.
                If EntryAssembly.Directory.Name.StartsWith("app-") Then
                    d = EntryAssembly.Directory.Parent
                Else
                    d = DefaultConfigurationDirectory
                    s &= "-" & EntryAssembly.File.NameWithoutExtension
                End If
                _LocalDataDirectory = d.CombineExistingDirectory(s)
            End If
            Return _LocalDataDirectory
        End Get
    End Property
    Public Shared ReadOnly Property ExceptionsDirectory As DirectoryInfo
        Get
            Return MachineDirectory.CombineDirectory("exceptions")
        End Get
    End Property
    Public Shared ReadOnly Property CalendarTokenDirectory As DirectoryInfo
        Get
            ' NameOf gives "CalendarTokenDirectory", so the folder is "CalendarToken". Renaming
            ' the property renames the folder.
            Return ConfigurationDirectory.CombineDirectory(NameOf(CalendarTokenDirectory).Replace("Directory", String.Empty))
        End Get
    End Property
    Public Shared ReadOnly Property MapsDirectory As DirectoryInfo
        Get
            Return TempDirectory.CombineExistingDirectory(NameOf(MapsDirectory).Replace("Directory", String.Empty))
        End Get
    End Property
    Public Shared ReadOnly Property UpdatesDirectory As DirectoryInfo
        Get
            Return TempDirectory.CombineExistingDirectory(NameOf(UpdatesDirectory).Replace("Directory", String.Empty))
        End Get
    End Property

End Class
