' Defines storage drives that hand out file and directory locations. Two drive kinds, a GitHub
' repository and an Amazon S3 bucket, each come with their own credential type. A drive turns a
' path into a location through CreateFileLocation or CreateDirectoryLocation, and maps a location
' back to a path with FilePathFromLocation. A drive holds explicit Credentials next to a
' UseDefaultCredentials switch and a DefaultCredentials value.
Imports System.IO
Imports Sydadex.Sql
Imports Sydadex.Sql.SDL

Public Interface IDrive
    ''' <summary>
    ''' These members are read-only and marked NoSerialize, so they are not stored with the drive.
    ''' </summary>
    <NoSerialize> ReadOnly Property UniqueName As String
    <NoSerialize> ReadOnly Property Icon16() As Images16
    <NoSerialize> ReadOnly Property Icon32() As Images32

    Property Credentials As IDriveCredentials
    Property UseDefaultCredentials As Boolean

    <NoSerialize> ReadOnly Property DefaultCredentials As IDriveCredentials

    Function CreateFileLocation(path As String) As IFileLocation

    Function CreateDirectoryLocation(path As String) As IDirectoryLocation

    Function FilePathFromLocation(location As ILocation) As String

    Function GetFiles() As IEnumerable(Of IFileLocation)


End Interface

<SDL("GITHUB DRIVE", SerializationModes.Default Or SerializationModes.Database)>
Public Interface IGitHubDrive
    Inherits IDrive

    Property RepositoryName As String
    Property RepositoryOwner As String
    Property Branch As String

End Interface

<SDL("GITHUB TOKEN", SerializationModes.Default Or SerializationModes.Database)>
Public Interface IGitHubToken
    Inherits IDriveCredentials
    Property Name As String
    Property Token As String
End Interface

<SDL("AMAZON BUCKET", SerializationModes.Default Or SerializationModes.Database)>
Public Interface IAmazonS3Bucket
    Inherits IDrive

    Property BucketName As String
    Property Region As String

End Interface

<SDL("AMAZON KEY", SerializationModes.Default Or SerializationModes.Database)>
Public Interface IAmazonKey
    Inherits IDriveCredentials

    ''' <summary>
    ''' Defaults to False. With DontSerializeDefaultValue, it is written only when True.
    ''' </summary>
    <DefaultValue(False)>
    <DontSerializeDefaultValue>
    Property UseAnonymousAccess As Boolean
    Property Name As String

    Property AccessKey As String
    Property SecretKey As String


End Interface
