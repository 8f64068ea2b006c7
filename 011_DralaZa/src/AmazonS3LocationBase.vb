' Base class for a location inside an Amazon S3 bucket, identified by a bucket plus a key stored
' in Path. Existence checks and deletion are handed to the bucket using that key. Localizator
' glues the bucket's FilesUri and the key together with no separator. Name and the parent
' directory come from GetName and GetParentDirectory, which derived classes rely on.
Imports ValmeZo

Public MustInherit Class AmazonS3LocationBase
    Implements Common.IRelativePathLocation

    Private _Key As String

    ''' <summary>
    ''' Derived from GetName on each read and marked so the Sql layer does not serialize it.
    ''' </summary>
    <Sql.NoSerialize()>
    ReadOnly Property Name As String
        Get
            Return GetName()
        End Get
    End Property

    ReadOnly Property Localizator As String Implements Common.IRelativePathLocation.Localizator
        Get
            ' No slash is inserted, so FilesUri must end with "/" and Path must not start with
            ' one; the constructor trims it, but the Path setter does not.
            Return $"{Bucket.FilesUri.ToString()}{Path}"
        End Get
    End Property

    Property Bucket As AmazonS3Bucket

    Property Path As String Implements Common.IRelativePathLocation.Path
        Get
            Return _Key
        End Get
        Set(value As String)
            _Key = value
        End Set
    End Property

    Sub New()

    End Sub

    Sub New(bucket As AmazonS3Bucket, path As String)
        ' Trimmed so that Localizator does not produce a double slash.
        Me.Path = path.TrimStartingSlash()
        Me.Bucket = bucket
    End Sub

    Sub Delete() Implements Common.IRelativePathLocation.Delete
        Bucket.Delete(Path)
    End Sub

    Function Exists() As Boolean Implements Common.IRelativePathLocation.Exists
        Return Bucket.FileExists(Path)
    End Function

    Function ParentDirectory() As Common.IDirectoryLocation Implements Common.IRelativePathLocation.ParentDirectory
        Return GetParentDirectory(Bucket)
    End Function

End Class
