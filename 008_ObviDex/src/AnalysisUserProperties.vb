Imports ValmeZo

''' <summary>
''' A dashboard or job opened lately in BellaLin.
''' </summary>
Public Class AnalysisRecentFile
    Inherits RecentFile

    Public ReadOnly Property IsJob As Boolean
        Get
            Return Location?.FileExtension = FileExtensions.job
        End Get
    End Property
End Class

''' <summary>
''' BellaLin's settings of the user, with its recent files, kept in the configuration folder.
''' </summary>
Public Class AnalysisUserProperties
    Inherits UserProperties(Of AnalysisRecentFile)

    Private Shared _Singleton As AnalysisUserProperties

    Public Shared ReadOnly Property Singleton As AnalysisUserProperties
        Get
            If _Singleton Is Nothing Then _Singleton = Read(Of AnalysisUserProperties)(SettingsFile)
            Return _Singleton
        End Get
    End Property

    Private Shared ReadOnly Property SettingsFile As IO.FileInfo
        Get
            Return New IO.FileInfo(IO.Path.Combine(SydadexDirectories.ConfigurationDirectory.FullName, "BellaLin.userdata"))
        End Get
    End Property

    Protected Overrides ReadOnly Property FicheroSettings As IO.FileInfo
        Get
            Return SettingsFile
        End Get
    End Property
End Class

''' <summary>
''' Raised when opening a recent file ends in its removal from the list; its message is shown.
''' </summary>
Public Class DeleteRecentPetitionException
    Inherits Exception

    Public Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class

''' <summary>
''' The files of a map dimension's shapes (MapPath, a shapefile) on this machine.
''' </summary>
Public Class MapFiles

    Private ReadOnly MapPath As String

    Public Sub New(mapPath As String)
        Me.MapPath = mapPath
    End Sub

    Public ReadOnly Property ShpLocalUri As Uri
        Get
            Return New Uri(IO.Path.GetFullPath(MapPath))
        End Get
    End Property

End Class
