Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports System.Text

Public Class Licence
    Inherits Entity
    Implements ILicenceInformation

    ''' <summary>
    ''' These defaults leave a new licence unexpired, so EstaCaducada returns False until other
    ''' values are loaded.
    ''' </summary>
    Public Sub New()
        ExpirationDate = New Date(2100, 1, 1)
        IsExpired = False
    End Sub

    Public Property ExpirationDate As Date Implements ILicenceInformation.ExpirationDate
    Public Property Company As String Implements ILicenceInformation.Company
    Public Property Country As String Implements ILicenceInformation.Country
    Public Property City As String Implements ILicenceInformation.City
    Public Property LicenceKey As String Implements ILicenceInformation.LicenceKey
    Public Property Mail As String Implements ILicenceInformation.Mail
    Public Property Name As String Implements ILicenceInformation.Name
    Public Property IsExpired As Boolean Implements ILicenceInformation.IsExpired
    Public Property ServerName As String Implements ILicenceInformation.ServerName


    Public Function EstaCaducada() As Boolean Implements ILicenceInformation.EstaCaducada
        If IsExpired Then Return True
        ' The comparison is strict: on the expiration date itself the licence still counts as
        ' valid, and only the following day returns True.
        Return Date.Today > ExpirationDate
    End Function

    Public Sub SaveLicence() Implements ILicenceInformation.SaveLicence
        LicenceConfiguration.SaveLicence(Me)
    End Sub

    Public Shared Function IsValidKeyFormat(licenceKey As String) As Boolean
        ' Requires three groups of four characters from 1-9 and A-Z joined by hyphens; the
        ' character class excludes 0 but admits O.
        Dim formatRe = "^[1-9A-Z]{4}-[1-9A-Z]{4}-[1-9A-Z]{4}$" 'Example: B49G-B2B2-56H3
        Dim keyOk1 = Regex.IsMatch(licenceKey, formatRe)
        ' Rejects keys holding the letter O, which the pattern alone would allow.
        Dim keyOk2 = Not licenceKey.Contains("O") '0 is not used in register key because confused with the letter O
        ' Checksum rule: the uppercase hex MD5 of the uppercase hex MD5 of the key must begin with
        ' AA. All three checks are computed even when an earlier one fails.
        Dim keyOk3 = Md5Hash(Md5Hash(licenceKey)).StartsWith("AA")
        Return keyOk1 AndAlso keyOk2 AndAlso keyOk3
    End Function

    Private Shared Function Md5Hash(input As String) As String
        Dim md5 As New MD5CryptoServiceProvider
        Dim asByte() = md5.ComputeHash(Encoding.Default.GetBytes(input))
        Dim builder As New StringBuilder()
        For i = 0 To asByte.Length - 1
            builder.Append(asByte(i).ToString("x2"))
        Next
        ' The 16 hash bytes give 32 hex digits, uppercased so that the AA prefix test can match.
        Return builder.ToString().ToUpper
    End Function
End Class
