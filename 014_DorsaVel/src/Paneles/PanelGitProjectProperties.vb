' A dialog panel that edits a GitProject's working directory and Git credentials in one of three
' modes held in CurrentAction: Clone, Add or Edit. Show picks a folder first in Add mode, then
' builds the panel. The panel copies the username and password from the project and sets the
' project as its view model. GuardarCambios validates the inputs for the mode, turns the username
' and password into GitCredentials and then calls the base save. In Clone mode it first runs the
' LibGit2Sharp clone behind a wait dialog. GitOrigin is read from the chosen directory's origin,
' except when cloning, where the user enters it.
Imports System.IO
Imports TelvoVio
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel.Controls

Namespace Paneles
Public Class PanelGitProjectProperties
    Inherits PanelBase

    <ModelProperty>
    Public Property Directory As DirectoryInfo
        Get
            Return _Directory
        End Get
        Set(value As DirectoryInfo)
            ' In Clone mode the directory is the destination, so the typed origin is kept.
            ' Otherwise the origin is re-read from the directory, with Nothing as the [Try]
            ' fallback value.
            _Directory = value

            If Not Me.CurrentAction = PanelGitProjectPropertiesAction.Clone Then
                GitOrigin = [Try](Function() New GitDirectory(value).OriginPath(), Nothing)
            End If
        End Set
    End Property
    Dim _Directory As DirectoryInfo

    <ModelProperty>
    Public Property GitCredentials As GitCredentials
        Get
            Return _GitCredentials
        End Get
        Set
            _GitCredentials = Value
        End Set
    End Property
    Dim _GitCredentials As GitCredentials

    ''' <summary>
    ''' The origin is editable only when cloning.
    ''' </summary>
    Public ReadOnly Property GitOriginIsReadOnly As Boolean
        Get
            Return Not CurrentAction = PanelGitProjectPropertiesAction.Clone
        End Get
    End Property

    Public ReadOnly Property GitDirectoryIsReadOnly As Boolean
        Get
            ' The directory can change in Add and Clone modes but not in Edit mode.
            Return CurrentAction = PanelGitProjectPropertiesAction.Edit
        End Get
    End Property

    Public Property GitOrigin As String
        Get
            Return _GitOrigin
        End Get
        Set(value As String)
            _GitOrigin = value
        End Set
    End Property
    Dim _GitOrigin As String

    Public Property GitUsername As String
        Get
            Return _GitUsername
        End Get
        Set(value As String)
            _GitUsername = value
        End Set
    End Property
    Dim _GitUsername As String

    Public Property GitPassword As String
        Get
            Return _GitPassword
        End Get
        Set(value As String)
            _GitPassword = value
        End Set
    End Property
    Dim _GitPassword As String
    ''' <summary>
    ''' Until the constructor assigns it, this field holds Clone, the enum's zero value.
    ''' </summary>
    Dim ReadOnly CurrentAction As PanelGitProjectPropertiesAction

    Private Sub New(gitProject As GitProject, action As PanelGitProjectPropertiesAction)
        MyBase.New(GetPanelTitle(action))

        InitializeComponent()
        ' This must come before EstablecerViewModel, so the Directory setter sees the real mode
        ' and not the default Clone.
        Me.CurrentAction = action
        ' When the project has no credentials, the null-conditional operator leaves both fields as
        ' Nothing.
        GitUsername = gitProject.GitCredentials?.Username
        GitPassword = gitProject.GitCredentials?.Password

        EstablecerViewModel(gitProject, False)

        If action = PanelGitProjectPropertiesAction.Clone Then
            AcceptButtonText = Common.Language.Literals.Clone
        End If

        AcceptIconVisible = False
        IsHeightSizable = False
        IsWidthSizable = False
        CerrarSinPreguntar = True
    End Sub

    Private Shared Function GetPanelTitle(action As PanelGitProjectPropertiesAction)
        ' Add and Edit share the properties title; only Clone gets its own.
        If action = PanelGitProjectPropertiesAction.Clone Then Return Common.Language.Literals.CloneRepository
        Return Common.Language.Literals.RepositoryProperties
    End Function

    ''' <summary>
    ''' The command is enabled whenever GitOrigin is not Nothing, which includes an empty string.
    ''' </summary>
    Dim _VerifyCredentialsCommand As New Comando(AddressOf VerifyCredentials, Function() GitOrigin IsNot Nothing)
    Public ReadOnly Property VerifyCredentialsCommand As Comando
        Get
            Return _VerifyCredentialsCommand
        End Get
    End Property

    Private Sub VerifyCredentials()
        If CheckCredentials() Then
            Try
                ' Listing the remote references makes a real request to the origin. Any exception,
                ' whether from a bad address or bad credentials, produces the same generic
                ' message.
                LibGit2Sharp.Repository.ListRemoteReferences(GitOrigin, GetNewCredentials().Handler())
                UserInteraction.Box(Common.Language.Literals.TheRepositoryHasBeenAccessedCorrectly)
            Catch ex As Exception
                UserInteraction.BoxError(Common.Language.Literals.CouldNotGetRepositoryInformationCheckRepositoryAddressIsWellWrittenAndCredentialsAreCorrect)
            End Try
        End If
    End Sub

    Private Function CheckCredentials() As Boolean
        ' A password requires a username, but a username without a password is accepted. For
        ' example, password "x" with username "  " is rejected, while username "bob" with an empty
        ' password passes.
        If GitPassword.NotIsNullOrEmpty AndAlso GitUsername.IsNullOrEmptyOrSpaces Then
            UserInteraction.Box(Common.Language.Literals.IfPasswordIsSpecifiedAUserMustAlsoBeSpecified)
            Return False
        End If

        Return True
    End Function

    Private Function GetNewCredentials() As GitCredentials
        ' An empty username gives Nothing, so the project is saved without credentials.
        If GitUsername.NotIsNullOrEmpty Then
            Return New GitCredentials With {
                .Username = GitUsername,
                .Password = GitPassword
            }
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Checks run in this order: origin, destination set, destination empty if it already exists,
    ''' credentials. A destination that does not exist passes the emptiness check.
    ''' </summary>
    Function Clone() As Boolean
        If GitOrigin.IsNullOrEmpty Then
            UserInteraction.Box(Common.Language.Literals.NoSourceHasBeenSelected)
            Return False
        End If

        If Directory Is Nothing Then
            UserInteraction.Box(Common.Language.Literals.TheDestinationDirectoryMustBeSelected)
            Return False
        End If

        If Directory.Exists AndAlso (Not Directory.IsEmpty) Then
            UserInteraction.Box(Common.Language.Literals.TheSelectedDirectoryIsNotEmpty)
            Return False
        End If

        If Not CheckCredentials() Then
            Return False
        End If

        ' The clone runs inside the wait dialog, with OnCloneError as its error handler.
        ' Credentials are stored and the base save runs only when the dialog returns True.
        If VentanaEspera.MostrarDialogo(Common.Language.Literals.Cloning, AddressOf StartClone, AddressOf OnCloneError) Then
            GitCredentials = GetNewCredentials()
            Return MyBase.GuardarCambios()
        Else
            Return False
        End If
    End Function

    Private Sub StartClone()
        LibGit2Sharp.Repository.Clone(GitOrigin, Directory.FullName, GetNewCredentials().CloneOptions())
    End Sub

    Private Sub OnCloneError(ex As Exception)
        UserInteraction.Box(Common.Language.Literals.CouldNotCloneRepository, ex)
    End Sub

    Public Overrides Function GuardarCambios() As Boolean
        ' Clone mode uses only Clone's validation and returns its result.
        If CurrentAction = PanelGitProjectPropertiesAction.Clone Then
            Return Clone()
        End If

        If Directory Is Nothing Then
            UserInteraction.Box(Common.Language.Literals.ADirectoryMustBeSelected)
            Return False
        End If

        If Not Directory.ExistsNow Then
            UserInteraction.Box(Common.Language.Literals.TheSelectedDirectoryDoesNotExists)
            Return False
        End If

        ' Add and Edit modes accept only an existing directory that is already a Git repository.
        If Not Directory.IsGitDirectory Then
            UserInteraction.Box(Common.Language.Literals.TheSelectedDirectoryIsNotAGitDirectory)
            Return False
        End If

        If Not CheckCredentials() Then
            Return False
        End If

        GitCredentials = GetNewCredentials()
        Return MyBase.GuardarCambios()
    End Function

    ''' <summary>
    ''' This hides the base Show. In Add mode a folder dialog opens first, owned by the last
    ''' non-null application window. Cancelling returns False without building the panel. The chosen
    ''' folder is set on the project before construction, so the panel opens with it.
    ''' ListViewGitProjects uses the return value to decide whether to change its collection.
    ''' </summary>
    Public Shared Shadows Function Show(gitProject As GitProject, action As PanelGitProjectPropertiesAction) As Boolean
        If action = PanelGitProjectPropertiesAction.Add Then
            Dim FolderDialogOptions = New SelectFolderDialogOptions With {.Title = Common.Language.Literals.WorkingDirectory, .CallingWindow = Window.GetWindow(SydadexApplication.Current?.Windows.LastNotNull())}
            Dim newDirectory = SelectFolderDialog.SelectFolder(FolderDialogOptions)

            If newDirectory Is Nothing Then Return False

            gitProject.Directory = newDirectory
        End If

        Return VentanaBase.MostrarVentana(New PanelGitProjectProperties(gitProject, action))
    End Function
End Class

Public Enum PanelGitProjectPropertiesAction
    ''' <summary>
    ''' Listed first, Clone is the zero value that CurrentAction holds before it is assigned.
    ''' </summary>
    Clone
    Add
    Edit
End Enum
End Namespace
