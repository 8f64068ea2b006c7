' Holds the bucket and key shared by S3 file and folder locations and derives the display address
' from them. Delete, existence checks and parent lookup all go through the owning bucket using
' Path as the key.
Imports ValmeZo
Imports Sydadex.Sql
Imports ns = Sydadex.Sql

Public MustInherit Class AmazonS3LocationBase : Implements IRelativePathLocation

    Private _Key As String

    <ns.NoSerialize>
    Public ReadOnly Property Name As String
        Get
            Return Me.GetFileName
        End Get
    End Property

    ''' <summary>
    ''' Example: a bucket b in eu-west-1 with Path "x/y.csv" gives the S3-scheme host
    ''' b.s3-eu-west-1.amazonaws.com followed by x/y.csv.
    ''' </summary>
    Public ReadOnly Property Localizator As String Implements ILocation.Localizator
        Get
            Return "{0}{1}".Formato(Me.Bucket.FilesUri.ToString, Me.Path)
        End Get
    End Property

    Public Property Bucket As AmazonS3Bucket

    Public Property Path As String Implements IRelativePathLocation.Path
        Get
            Return _Key
        End Get
        Set(value As String)
            _Key = value
        End Set
    End Property

    Public Sub Delete() Implements ILocation.Delete
        Me.Bucket.Delete(Me.Path)
    End Sub

    Public Function Exists() As Boolean Implements ILocation.Exists
        ' Inherits FileExists rules: errors become False and a folder prefix counts.
        Return Me.Bucket.FileExists(Me.Path)
    End Function

    Public Function ParentDirectory() As IDirectoryLocation Implements ILocation.ParentDirectory
        Return Me.GetParentDirectory(Me.Bucket)
    End Function

End Class
