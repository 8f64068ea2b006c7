' The credentials in force, which S3 and GitHub drives connect with.
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeDriveCredentials
    ''' <summary>
    ''' The drive's default credentials when it is told to use them; else its own, or the default ones when it has none.
    ''' </summary>
    <Extension>
    Public Function CurrentCredentials(drive As IDrive) As IDriveCredentials
        Return If(drive.UseDefaultCredentials, drive.DefaultCredentials, If(drive.Credentials, drive.DefaultCredentials))
    End Function
End Module
