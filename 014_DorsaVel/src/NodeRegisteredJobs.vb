' Tree node listing registered jobs, backed by the list passed to the constructor. The children
' are that list's items, each shown as a NodeRegisteredJob that is given this container. Add,
' insert and remove change the list itself. When an item operation completes, the list is assigned
' to JobsConfiguration.RegisteredJobs.
Imports ValmeZo
Imports Sydadex.Sql

Public Class NodeRegisteredJobs
    Inherits Nodo
    Implements INodeContainer(Of IRegisteredJob), INodeContainerOnItemOperations(Of IRegisteredJob)

    Private ReadOnly Jobs As List(Of IRegisteredJob)

    Private _NewJobCommand As New Comando(Common.Language.Literals.NewJob, Sub() NewJob(), Nothing)
    Public ReadOnly Property NewJobCommand As Comando
        Get
            Return _NewJobCommand
        End Get
    End Property

    ''' <summary>
    ''' A cancelled dialog returns Nothing and nothing is added; otherwise the job is named after
    ''' the file without its extension.
    ''' </summary>
    Private Sub NewJob()
        Dim options As New OpenFileDialogOptions With {.Title = Common.Language.Literals.SelectTheJob, .Extensions = {FileExtensions.job}}
        Dim file = OpenFileDialog.SelectFile(options)
        If file IsNot Nothing Then
            Me.AddNewChild(Of IRegisteredJob)(New RegisteredJob With {.Name = file.NameWithoutExtension, .File = file})
        End If
    End Sub

    Public Sub New(ByVal jobs As List(Of IRegisteredJob))
        MyBase.New()
        Me.Jobs = jobs
        Me.MostrarComoPadre = False
        Me.ObtenedorHijos = Function(a) GetChildren()

        Me.ConstructorNodos = Function(j) New NodeRegisteredJob(j, Me)
    End Sub

    Public Sub AddItemInModel(ByVal item As IRegisteredJob) Implements INodeContainer(Of IRegisteredJob).AddItemInModel
        Me.Jobs.Add(item)
    End Sub

    Public Sub InsertItemInModel(ByVal item As IRegisteredJob, ByVal indexItem As IRegisteredJob) Implements INodeContainer(Of IRegisteredJob).InsertItemInModel
        ' Inserts right after indexItem; if indexItem is not in the list, IndexOf gives -1, so the
        ' item goes to index 0.
        Me.Jobs.Insert(Me.Jobs.IndexOf(indexItem) + 1, item)
    End Sub

    Public Sub RemoveItemFromModel(ByVal item As IRegisteredJob) Implements INodeContainer(Of IRegisteredJob).RemoveItemFromModel
        ' List.Remove drops the first equal entry and does nothing when the item is absent.
        Me.Jobs.Remove(item)
    End Sub

    Public Sub OnItemOperationStarted() Implements INodeContainerOnItemOperations(Of IRegisteredJob).OnItemOperationStarted
    End Sub

    Public Sub OnItemOperationCompleted() Implements INodeContainerOnItemOperations(Of IRegisteredJob).OnItemOperationCompleted
        ' Assigns the list instance held by this node, so the configuration reflects every change
        ' made so far.
        JobsConfiguration.RegisteredJobs = Me.Jobs
    End Sub

    Private Function GetChildren() As IEnumerable(Of Object)
        Return Me.Jobs
    End Function
End Class
