' Shows the files with pending local changes in a Git directory, lets the user tick which ones to
' commit, enter a message and commit them. The private constructor loads the files, and the shared
' Show function is the only way to open the panel. Show then reports whether any commit succeeded.
' Picking a list item or changing ShowDifferences asks the directory for that file's hunks. The
' Space key and the select-all command both use the same toggle rule to tick or untick files.
Imports System.Windows
Imports System.Windows.Controls
Imports TelvoVio
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Namespace Paneles
Public Class PanelGitProjectCommit
    Inherits PanelBase

    Public Property Message As String
    Public Property Files As IEnumerable(Of PanelGitProjectSynchronization.GitFileViewModel)

    ''' <summary>
    ''' Backing field, so that setting the property can also refresh the hunks.
    ''' </summary>
    Private _ShowDifferences As Boolean

    Public Property ShowDifferences() As Boolean
        Get
            Return Me._ShowDifferences
        End Get
        Set(ByVal value As Boolean)
            Me._ShowDifferences = value
            Me.UpdateDiffViewer()
        End Set
    End Property

    Public Property GitHunks As IEnumerable(Of GitHunk)

    Private _SelectedItem As PanelGitProjectSynchronization.GitFileViewModel

    Public Property SelectedItem() As PanelGitProjectSynchronization.GitFileViewModel
        Get
            Return Me._SelectedItem
        End Get
        Set(ByVal value As PanelGitProjectSynchronization.GitFileViewModel)
            Me._SelectedItem = value
            Me.UpdateDiffViewer()
        End Set
    End Property

    Public Property DiffViewerFile As PanelGitProjectSynchronization.GitFileViewModel

    Public ReadOnly Property GitDirectory As GitDirectory
    Private Property SomethingCommited As Boolean

    ''' <summary>
    ''' Private, so callers must go through Show, which reads the commit flag afterwards.
    ''' </summary>
    Private Sub New(gitDirectory As GitDirectory)
        MyBase.New(Literals.Commit)

        InitializeComponent()
        Me._GitDirectory = gitDirectory
        Me.LoadFiles()
        Me.CerrarSinPreguntar = True
        Me.MostrarBtnAceptar = False
        Me.MostrarBtnCancelar = False
        Me.StartSize = New Size(650, 450)

        DataContext = New Clon(Me)
    End Sub

    Private ReadOnly _CommitCommand As New Comando(AddressOf Me.Commit)

    Public ReadOnly Property CommitCommand As Comando
        Get
            Return _CommitCommand
        End Get
    End Property

    Private ReadOnly _SelectAllCommand As New Comando(AddressOf Me.SelectAll)

    Public ReadOnly Property SelectAllCommand As Comando
        Get
            Return _SelectAllCommand
        End Get
    End Property

    Private Sub SelectAll()
        Me.ChangeCommitFiles(Me.Files)
    End Sub

    Private Sub LoadFiles()
        ' ToList keeps one view model per file, so ticked CommitFile values survive when Files is
        ' enumerated again; a lazy Select would build fresh objects each time.
        Me.Files = Me.GitDirectory.PendingLocalFiles().Select(Function(file) New PanelGitProjectSynchronization.GitFileViewModel(file, Me.GitDirectory, False, PanelGitProjectSynchronization.GitFileSide.WorkingDirectory)).ToList()
    End Sub

    Private Sub Commit()
        Dim commitFiles As List(Of IO.FileInfo) = Me.Files.Where(Function(file) file.CommitFile).Select(Function(file) file.File).ToList()

        ' The message is checked before the file selection, so an empty message is reported even
        ' when no files are ticked.
        If Me.Message.IsNullOrEmpty() Then
            UserInteraction.Box(Literals.ACommitMessageMustBeSpecified)
        ElseIf commitFiles.Count = 0 Then
            UserInteraction.Box(Literals.NoFilesHaveBeenSelected)
        Else
            Try
                Me.GitDirectory.Commit(Me.Message, commitFiles)
                ' Runs only after a successful commit. The list is rebuilt from the directory, and
                ' a failure leaves the message and ticks as they were.
                Me.LoadFiles()
                Me.Message = String.Empty
                Me.SomethingCommited = True
            Catch ex As Exception
                UserInteraction.Box(Literals.ThereWasAnErrorWhileCommitting, ex)
            End Try
        End If
    End Sub

    Private Sub ChangeCommitFiles(targetFiles As IEnumerable(Of PanelGitProjectSynchronization.GitFileViewModel))
        ' Sets all files to ticked unless every one already is. For example, with two of three
        ' ticked, All is False, so all three become ticked. Pressing again unticks all three. An
        ' empty list does nothing.
        Dim desmarcarTodos As Boolean = Not targetFiles.All(Function(file) file.CommitFile)
        targetFiles.ForEach(Sub(file) file.CommitFile = desmarcarTodos)
    End Sub

    Private Sub UpdateDiffViewer()
        ' Hunks are fetched only for a non-empty selection that differs from DiffViewerFile.
        If Me.DiffViewerFile IsNot Me.SelectedItem AndAlso Me.SelectedItem IsNot Nothing Then
            Me.GitHunks = Me.GitDirectory.GetFileHunks(Me.SelectedItem.File)
        End If
    End Sub

    Public Shared Function Show(gitDirectory As GitDirectory) As Boolean
        Dim panel As New PanelGitProjectCommit(gitDirectory)
        VentanaBase.MostrarVentana(panel)
        ' Returns the flag as it stands once MostrarVentana returns.
        Return panel.SomethingCommited
    End Function

    Private Sub OnListPreviewKeyDown(sender As Object, e As Input.KeyEventArgs)
        Dim list As ListView = DirectCast(sender, ListView)

        If e.Key = Input.Key.Space Then
            Dim items As List(Of PanelGitProjectSynchronization.GitFileViewModel) = list.SelectedItems.Cast(Of Object).Select(Function(item) DirectCast(item, PanelGitProjectSynchronization.GitFileViewModel)).ToList()
            ChangeCommitFiles(items)
            ' Marks Space as handled, so the ListView does not also act on the key.
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
