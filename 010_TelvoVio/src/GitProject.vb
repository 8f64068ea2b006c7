' Wraps a working directory as a Git project, exposing its name and full path and delegating
' repository checks, creation and lookup to extension helpers on DirectoryInfo. The directory must
' be assigned, through the second constructor or the property, before Name or FullPath is read.
Imports ValmeZo
Imports Sydadex.Sql
Imports System.IO
Imports System.Runtime.CompilerServices

Public Class GitProject
    Implements IGitProject

#Region "Properties"

    Public Property Directory As DirectoryInfo Implements IGitProject.Directory

    Public ReadOnly Property Name As String Implements IGitProject.Name
        Get
            Return Directory.Name
        End Get
    End Property
    Public ReadOnly Property FullPath As String Implements IGitProject.FullPath
        Get
            Return Directory.FullName
        End Get
    End Property

    Public ReadOnly Property IsGitRepository As Boolean Implements IGitProject.IsGitRepository
        Get
            Return Directory.IsGitDirectory
        End Get
    End Property

    ''' <summary>
    ''' Stored for callers; nothing in this class reads it.
    ''' </summary>
    Public Property GitCredentials As GitCredentials Implements IGitProject.GitCredentials

#End Region

#Region "Constructors"

    Public Sub New()

    End Sub

    Public Sub New(dir As DirectoryInfo)
        Me.New()
        Me.Directory = dir
    End Sub

#End Region

#Region "Methods"

    Public Sub CreateRepository() Implements IGitProject.CreateRepository
        Directory.CreateGitDirectory
    End Sub

    Public Function GitDirectory() As GitDirectory Implements IGitProject.GitDirectory
        Return Directory.GitDirectory
    End Function

#End Region

End Class
