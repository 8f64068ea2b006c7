' Names the fixed locations of machine-wide, per-user configuration and local data files, all
' built on folders from SydadexDirectories. Most properties are getters that recombine the path on
' every call, so they follow changes to ConfigurationDirectory or the test/dev naming.
' ServerConfiguration and InstancesData are initialised properties, so they are fixed when the
' type initialises. The shared constructor makes sure the machine file exists before any member is
' used.
Imports System.IO
Imports Sydadex.Sql

Public MustInherit Class Files
    Implements iStatic
    Shared Sub New()
        ' VB runs the initialisers of ServerConfiguration and InstancesData before this body. As a
        ' result, InstancesData resolves LocalDataDirectory before machine.userdata is ensured.
        Machine.CreateIfNotExists(String.Empty)
    End Sub
    ''' <summary>
    ''' Its folder is MachineDirectory, which SydadexDirectories.DefaultConfigurationDirectory
    ''' reuses for administrator and server products.
    ''' </summary>
    Public Shared ReadOnly Property Machine As FileInfo
        Get
            Return SydadexDirectories.MachineDirectory.Combine("machine.userdata")
        End Get
    End Property
    ''' <summary>
    ''' Evaluated once, so it keeps the MachineDirectory that was current at type initialisation.
    ''' </summary>
    Public Shared ReadOnly Property ServerConfiguration As FileInfo = SydadexDirectories.MachineDirectory.Combine("server.userdata")
    ''' <summary>
    ''' Fixed at type initialisation, and LocalDataDirectory is cached too, so this path never moves
    ''' during a run.
    ''' </summary>
    Public Shared ReadOnly Property InstancesData As FileInfo = SydadexDirectories.LocalDataDirectory.Combine("instances.data")
    Public Shared ReadOnly Property HistoryData As FileInfo
        Get
            Return SydadexDirectories.LocalDataDirectory.Combine("history.data")
        End Get
    End Property
    Public Shared ReadOnly Property Licence As FileInfo
        Get
            Return SydadexDirectories.MachineDirectory.Combine("licence")
        End Get
    End Property
    ''' <summary>
    ''' ConfigurationDirectory can switch to a machine-configured folder, which is why this and the
    ''' following files are recomputed on each access.
    ''' </summary>
    Public Shared ReadOnly Property CommonConfiguration As FileInfo
        Get
            Return SydadexDirectories.ConfigurationDirectory.
                                    Combine("common.userdata")
        End Get
    End Property
    Public Shared ReadOnly Property EtlConfiguration As FileInfo
        Get
            Return SydadexDirectories.ConfigurationDirectory.
                                    Combine("cronoetl.userdata")
        End Get
    End Property
    Public Shared ReadOnly Property MetadataConfiguration As FileInfo
        Get
            Return SydadexDirectories.ConfigurationDirectory.
                                    Combine("cronometadata.userdata")
        End Get
    End Property
    Public Shared ReadOnly Property AnalysisConfiguration As FileInfo
        Get
            Return SydadexDirectories.ConfigurationDirectory.
                                    Combine("cronoquery.userdata")
        End Get
    End Property
    Public Shared ReadOnly Property ReportingConfiguration As FileInfo
        Get
            Return SydadexDirectories.ConfigurationDirectory.
                                   Combine("cronoreporting.userdata")
        End Get
    End Property
    Public Shared ReadOnly Property JobsConfiguration As FileInfo
        Get
            Return SydadexDirectories.ConfigurationDirectory.
                                   Combine("jobs.userdata")
        End Get
    End Property
    Public Shared ReadOnly Property ErpConfiguration As FileInfo
        Get
            Return SydadexDirectories.ConfigurationDirectory.
                                   Combine("cronoerp.userdata")
        End Get
    End Property
    Public Shared ReadOnly Property RecentCatalogs As FileInfo
        Get
            ' The file name is kept as written; changing the string would stop existing stored
            ' lists from being found.
            Return SydadexDirectories.ConfigurationDirectory.Combine("RencentlyUsedCatalogs.userdata")
        End Get
    End Property
End Class
