''' <summary>
''' The settings in use: the user's common configuration and the machine's. Each is read from its
''' file on first use, or made new when the file is missing; Reload drops both so they are read
''' again.
''' </summary>
Public MustInherit Class Config
    Implements IStatic

    Private Sub New()
    End Sub

    Private Shared _Common As ICommonConfiguration
    Private Shared _Machine As IMachineConfiguration

    Public Shared Property Common As ICommonConfiguration
        Get
            If _Common Is Nothing Then
                _Common = If(Files.CommonConfiguration.TrySydadexXmlHeader(Of CommonConfiguration), New CommonConfiguration)
                _Common.Init()
            End If
            Return _Common
        End Get
        Set(value As ICommonConfiguration)
            _Common = value
        End Set
    End Property

    Public Shared Property Machine As IMachineConfiguration
        Get
            If _Machine Is Nothing Then _Machine = If(Files.Machine.TrySydadexXmlHeader(Of MachineConfiguration), New MachineConfiguration)
            Return _Machine
        End Get
        Set(value As IMachineConfiguration)
            _Machine = value
        End Set
    End Property

    Public Shared Sub Reload()
        _Common = Nothing
        _Machine = Nothing
    End Sub
End Class
