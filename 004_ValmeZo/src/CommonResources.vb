''' <summary>
''' Resources of the library: the pages of the 404 and 500 answers (CommonResources.resx), and
''' the update information of the running version, read from the UPDATES file that a release puts
''' beside the program (Nothing when there is none).
''' </summary>
Public MustInherit Class CommonResources
    Implements IStatic

    Private Sub New()
    End Sub

    Private Shared ReadOnly ResourceManager As New Resources.ResourceManager("ValmeZo.CommonResources", GetType(CommonResources).Assembly)

    Public Shared ReadOnly Property Response404 As String
        Get
            Return ResourceManager.GetString(NameOf(Response404))
        End Get
    End Property

    Public Shared ReadOnly Property Response500 As String
        Get
            Return ResourceManager.GetString(NameOf(Response500))
        End Get
    End Property

    Public Shared ReadOnly Property UpdateInfo As UpdateInfo
        Get
            Return EntryAssembly.Directory.Combine(UpdateInfo.Filename).TrySydadexDeserialize(Of UpdateInfo)
        End Get
    End Property
End Class
