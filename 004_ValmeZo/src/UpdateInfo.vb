' Describes one published update: its version, release mode, architecture, dates, location and
' download details. Almost every member is an auto-property implementing IUpdateInfo.
' ReleaseModeDescription is derived from ReleaseMode. SizeInMb and MsiDownloadUri exist only on
' this class.
Option Explicit On
Option Strict On
Imports Sydadex.Sql
Public Class UpdateInfo
        Implements IUpdateInfo

        ''' <summary>
        ''' A public constant for callers; nothing in this class reads it.
        ''' </summary>
        Public Const Filename As String = "UPDATES"
        Public Property PublicationDate() As Date Implements IUpdateInfo.PublicationDate
        Public Property UpdatesLocation As String Implements IUpdateInfo.UpdatesLocation
        Public Property Version As Version Implements IUpdateInfo.Version
        Public Property ReleaseMode As ReleaseMode Implements IUpdateInfo.ReleaseMode

        Public ReadOnly Property ReleaseModeDescription As String
            Get
                ' Recomputed from ReleaseMode on every read through the DescriptionAttribute
                ' extension, so it always follows the current ReleaseMode.
                Return Me.ReleaseMode.DescriptionAttribute
            End Get
        End Property

        Public Property Name() As String Implements IUpdateInfo.Name
        Public Property VersionExpirationDate() As Date Implements IUpdateInfo.VersionExpirationDate
        Public Property Architecture() As Architectures Implements IUpdateInfo.Architecture
        Public Property ImmediateUpdate() As Boolean Implements IUpdateInfo.ImmediateUpdate
        ''' <summary>
        ''' Neither this nor MsiDownloadUri belongs to IUpdateInfo, so both are reachable only
        ''' through UpdateInfo itself.
        ''' </summary>
        Public Property SizeInMb() As Integer

        Public Property MsiDownloadUri() As Uri
    End Class
