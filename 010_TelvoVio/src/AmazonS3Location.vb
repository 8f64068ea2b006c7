' Represents one object in an S3 bucket, identified by its key in Path. Writes go through the
' bucket's upload with a private or public-read ACL and are recorded as a timed session entry.
' Reads fetch the whole object into memory. The read-only flag is computed when the location is
' built from a bucket and key.
Imports System.IO
Imports Amazon.S3
Imports Amazon.S3.Model
Imports ValmeZo
Imports Sydadex.Sql
Imports ns = Sydadex.Sql

<ns.SDL("AMAZON S3 LOCATION")>
<DriveCredentials(GetType(IAmazonKey))>
Public Class AmazonS3Location : Inherits AmazonS3LocationBase : Implements IFileLocation

    Public ReadOnly Property FileName As String Implements IFileLocation.FileName
        Get
            Return Me.Name
        End Get
    End Property

    Public Sub WriteBytes(bytes() As Byte, permission As S3CannedACL)
        ' The size is shown in MB with two decimals. For example, 1,572,864 bytes shows as 1.50.
        Dim info = ns.SessionInformation.Add(Language.Literals.FileOfParameterMbUploadedToColonParameter.Formato("{0:N2}".ApplyFormatTo(bytes.Length / 1024 / 1024), Me.Localizator))
        Me.Bucket.Upload(bytes, Me.Path, permission)
        info.Stop()
    End Sub

    Public Sub WriteBytes(bytes() As Byte) Implements IFileLocation.WriteBytes
        Me.WriteBytes(bytes, UploadToS3Action.PrivateACL)
    End Sub

    Public Sub WritePublicBytes(bytes() As Byte)
        Me.WriteBytes(bytes, UploadToS3Action.PublicReadACL)
    End Sub

    Public Function ReadAllBytes() As Byte() Implements IFileLocation.ReadAllBytes
        Return Me.Bucket.GetBytes(Me.Path)
    End Function

    ''' <summary>
    ''' Any exception raised while checking is logged silently and leaves the location read-only.
    ''' Otherwise writability follows the bucket's FilePermission for this key.
    ''' </summary>
    Public Sub UpdateReadOnlyState() Implements IFileLocation.UpdateReadOnlyState
        Try
            Me.FindRegisteredServer
            Me.Bucket.CurrentCredentials
            If Me.Bucket IsNot Nothing Then
                Me.IsReadOnly = Not Me.Bucket.FilePermission(Me.Path) = AccessType.ReadWrite
            End If
        Catch ex As Exception
            ex.ExcepcionSilenciosa
            Me._IsReadOnly = True
        End Try
    End Sub

    Public Property IsReadOnly As Boolean Implements IFileLocation.IsReadOnly

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Constructing from a bucket and key triggers the read-only check right away. The
    ''' parameterless constructor leaves IsReadOnly False.
    ''' </summary>
    Public Sub New(bucket As AmazonS3Bucket, key As String)
        Me.Bucket = bucket
        Me.Path = key
        Me.UpdateReadOnlyState()
    End Sub

End Class
