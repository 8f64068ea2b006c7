Imports ValmeZo
Imports Sydadex.Sql

''' <summary>A job file registered under a name.</summary>
Public Class RegisteredJob
    Implements IRegisteredJob

    Public Property Name As String Implements IRegisteredJob.Name
    Public Property File As IO.FileInfo Implements IRegisteredJob.File

    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class

''' <summary>The registered jobs, kept in the jobs configuration file.</summary>
Public Module JobsConfiguration

    Public Property RegisteredJobs As List(Of IRegisteredJob)
        Get
            ' A missing file reads as an empty list instead of failing.
            If Not Files.JobsConfiguration.ExistsNow Then Return New List(Of IRegisteredJob)
            ' Each read deserializes the file again and returns a new list, so changing that list
            ' saves nothing until it is assigned back through the setter.
            Return Files.JobsConfiguration.SydadexDeserialize(Of List(Of IRegisteredJob))()
        End Get
        Set(value As List(Of IRegisteredJob))
            ' The setter overwrites the file with the whole serialized list.
            Files.JobsConfiguration.WriteText(value.SydadexSerialize)
        End Set
    End Property

End Module

''' <summary>Node of one registered job: its properties on double click, and removal.</summary>
Public Class NodeRegisteredJob
    Inherits Nodo
    Implements INodeReorganizable(Of IRegisteredJob)

    Private ReadOnly Job As IRegisteredJob

    Public Sub New(job As IRegisteredJob, parent As NodeRegisteredJobs)
        Me.Job = job
        Texto = job.Name
        ToolTip = job.File?.FullName
        ' In the single-line If, both statements after Then run only when the properties panel is
        ' accepted: the node's text takes the job's possibly new name, then the parent node's
        ' OnItemOperationCompleted runs.
        Dim propiedades As New Comando(Common.Language.Literals.Properties, Sub() If Paneles.PanelRegisteredJob.Show(job) Then Texto = job.Name : parent.OnItemOperationCompleted())
        ' Delete goes through RemoveFromParent, which reads Item to take the job out of the
        ' parent's model before removing the node.
        Comandos = {propiedades, New Comando(Common.Language.Literals.Delete, Sub() RemoveFromParent(Of IRegisteredJob)())}
        ComandoDobleClick = propiedades
    End Sub

    ''' <summary>
    ''' RemoveFromParent reads this to know which job to take out of the parent's model.
    ''' </summary>
    Public ReadOnly Property Item As IRegisteredJob Implements INodeReorganizable(Of IRegisteredJob).Item
        Get
            Return Job
        End Get
    End Property
End Class
