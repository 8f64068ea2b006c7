' Added for 010_TelvoVio/011_DralaZa (S3 and GitHub drives connect with the credentials in force).
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeDriveCredentials
    ''' <summary>
    ''' The drive's own credentials, or its default ones when it has none.
    ''' </summary>
    <Extension>
    Public Function CurrentCredentials(drive As IDrive) As IDriveCredentials
        Return If(drive.Credentials, drive.DefaultCredentials)
    End Function
End Module
