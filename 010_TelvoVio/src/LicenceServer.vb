Imports ValmeZo
Imports Sydadex.Sql

Public MustInherit Class LicenceServer
    Implements IStatic

    Friend Shared ReadOnly ServerUri As Uri = New Uri("https://licences.s3.example/")

    Private Shared DirectoryLocation As AmazonS3DirectoryLocation = New AmazonS3DirectoryLocation(ServerUri)
    ''' <summary>
    ''' Each licence is stored as one object under ServerUri, named by the key's MD5 text, so Upload
    ''' and GetLicenceInformation resolve the same key to the same location.
    ''' </summary>
    Private Shared Function LicenceLocation(ByVal licenceKey As String) As IFileLocation
        Return DirectoryLocation.Combine(licenceKey.MD5)
    End Function

    Public Shared Sub Upload(ByVal licence As ILicenceInformation)
        Dim fileLocation = LicenceLocation(licence.LicenceKey)
        Dim s = licence.SydadexSerialize
        fileLocation.WriteText(s)
    End Sub

    Public Shared Function GetLicenceInformation(ByVal licenceKey As String) As ILicenceInformation
        Return LicenceLocation(licenceKey).SydadexDeserialize(Of ILicenceInformation)
    End Function

    ''' <summary>
    ''' On any failure this returns Nothing and hands back the caught exception through ex; on
    ''' success ex is left as the caller passed it.
    ''' </summary>
    Public Shared Function TryGetLicenceInformation(ByVal licenceKey As String, ByRef ex As Exception) As ILicenceInformation
        Try
            Return LicenceServer.GetLicenceInformation(licenceKey)
        Catch newEx As Exception
            ex = newEx
            Return Nothing
        End Try
    End Function


End Class
