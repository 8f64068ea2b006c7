' Exposes one file path inside a GitHub drive as a file location that can be read, written and
' deleted. Every read, write, delete and sha lookup is handed to the GitHubDrive held by the base
' class, so that drive must be set before any of these members is used.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql
<[SDL]("GITHUB LOCATION")> _
Public Class GitHubLocation
    Inherits GitHubLocationBase
    Implements Common.IFileLocation, IFileLocationFileWritable

    Public ReadOnly Property FileName As String Implements Common.IFileLocation.FileName
        Get
            Return GetName()
        End Get
    End Property
    Public Property IsReadOnly As Boolean Implements Common.IFileLocation.IsReadOnly
    Private _Sha As String
    ''' <summary>
    ''' The sha is fetched on first read and cached, but an empty or failed lookup is not cached, so
    ''' the next read asks the drive again.
    ''' </summary>
    Public Property Sha As String
        Get
            If _Sha.IsNullOrEmpty Then
                _Sha = [Try](Function() GitHub.GetLocationSha(Me), Nothing)
            End If
            Return _Sha
        End Get
        Set(ByVal value As String)
            _Sha = value
        End Set
    End Property
    Public Sub New()
    End Sub
    Public Sub New(driveUrl As String, path As String)
        ' The address string is parsed as a Uri and turned into a drive through ToDrive below.
        MyBase.New(driveUrl.ToUri.ToDrive, path)
    End Sub
    Public Sub New(git As GitHubDrive, path As String)
        MyBase.New(git, path)
    End Sub
    Sub WriteBytes(ByVal bytes() As Byte) Implements IFileLocation.WriteBytes
        GitHub.WriteBytes(Me, bytes)
    End Sub
    Sub WriteText(ByVal content As String) Implements IFileLocationFileWritable.WriteText
        GitHub.WriteText(Me, content)
    End Sub

    Sub UpdateReadOnlyState() Implements IFileLocation.UpdateReadOnlyState
        ' The location counts as read-only when the drive finds no sha for its path.
        IsReadOnly = GitHub.GetLocationSha(Me).IsNullOrEmpty
    End Sub

    Function ReadAllBytes() As Byte() Implements Common.IFileLocation.ReadAllBytes
        Return GitHub.ReadAllBytes(Me)
    End Function

    Public Overrides Sub Delete() Implements Common.IFileLocation.Delete
        GitHub.DeleteFile(Me)
    End Sub


End Class

Public Module ExtensionesDeGitHubUri
    ''' <summary>
    ''' The drive of a "github://owner.repository.branch" address.
    ''' </summary>
    <Runtime.CompilerServices.Extension>
    Public Function ToDrive(url As Uri) As GitHubDrive
        Return New GitHubDrive(url)
    End Function
End Module
