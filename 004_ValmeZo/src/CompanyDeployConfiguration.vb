' Plain settings record, tagged with an SDL name, grouping a certificate name, target address,
' build and resources folders, EULA file and calendar id.
Imports System
Imports System.IO

<Sydadex.Sql.SDL("COMPANY DEPLOY CONFIGURATION")>
Public Class CompanyDeployConfiguration

    Public Property CertificateName As String
    Public Property TargetUri As Uri
    Public Property BuildDirectory As DirectoryInfo
    Public Property EULA As FileInfo

    Public Property CalendarID As String

    Public Property ResourcesDirectory As DirectoryInfo

End Class
