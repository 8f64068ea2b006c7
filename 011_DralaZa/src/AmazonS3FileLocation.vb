' Represents one S3 object, addressed by bucket and key, and reads and writes its bytes through
' the bucket. Writes use a private ACL unless WritePublicBytes asks for public read. Each upload
' is recorded as a session item showing its size in megabytes, which is stopped once the upload
' returns. Read-only state is set at construction from the bucket's permission for the key, and
' becomes True if that check throws.
Imports Amazon.S3
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

<SDL("AMAZON S3 LOCATION")>
<DriveCredentials(GetType(IAmazonKey))>
Public Class AmazonS3FileLocation
    Inherits AmazonS3LocationBase
    Implements IFileLocation

    Public ReadOnly Property FileName As String Implements IFileLocation.FileName
        Get
            Return Name
        End Get
    End Property

    Public Property IsReadOnly As Boolean Implements IFileLocation.IsReadOnly

    Public Sub New()
    End Sub

    Public Sub New(bucket As AmazonS3Bucket, key As String)
        MyBase.New(bucket, key)
        UpdateReadOnlyState()
    End Sub

    Public Sub New(path As GenericPathString)
        ' The URL from the path gives the bucket and region, and the path's Path part becomes the
        ' key.
        Me.Bucket = New AmazonS3Bucket(path.ToString.ToAbsoluteUri)
        Me.Path = path.Path
        UpdateReadOnlyState()
    End Sub

    Public Overloads Sub WriteBytes(bytes() As Byte, permission As S3CannedACL)
        ' The size is shown in megabytes with two decimals. For example, 3,145,728 bytes shows as
        ' 3.00.
        Dim sessionItem = SessionInformation.Add(String.Format(Literals.FileOfParameterMbUploadedToColonParameter, "{0:N2}".ApplyFormatTo(bytes.Length / 1024 / 1024), Localizator))
        Bucket.Upload(bytes, Me.Path, permission)
        sessionItem.Stop()
    End Sub

    Public Overloads Sub WriteBytes(bytes() As Byte) Implements IFileLocation.WriteBytes
        WriteBytes(bytes, UploadToS3Action.PrivateACL)
    End Sub

    Public Sub WritePublicBytes(bytes() As Byte)
        WriteBytes(bytes, UploadToS3Action.PublicReadACL)
    End Sub

    Public Function ReadAllBytes() As Byte() Implements IFileLocation.ReadAllBytes
        Return Bucket.GetBytes(Path)
    End Function

    ''' <summary>
    ''' Any exception, such as failing to find the registered server or the credentials, is passed
    ''' to ExcepcionSilenciosa. The backing field is then set so the file is treated as read-only.
    ''' </summary>
    Public Overloads Sub UpdateReadOnlyState() Implements IFileLocation.UpdateReadOnlyState
        Try
            Me.FindRegisteredServer()
            Bucket.CurrentCredentials()
            If Bucket IsNot Nothing Then
                IsReadOnly = Bucket.FilePermission(Path) <> AccessType.Write
            End If
        Catch ex As Exception
            ex.ExcepcionSilenciosa()
            _IsReadOnly = True
        End Try
    End Sub

End Class
