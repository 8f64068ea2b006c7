' Gives the root directory path: an LDAP path built from rootDSE's default naming context, or a
' WinNT path to the local computer when rootDSE cannot be read.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.DirectoryServices

Namespace Comun
Friend NotInheritable Class DirectorioAD

#Region "Funciones públicas"

    Public Shared Function Raiz() As String
        Try
            Using DE As DirectoryEntry = New DirectoryEntry("LDAP://rootDSE")
                Dim defaultNamingContext As String = DE.Properties("defaultNamingContext").Value
                Return "LDAP://" & defaultNamingContext
            End Using
        Catch ex As exception
            Return "WinNT://" & My.Computer.Name
        End Try

    End Function

#End Region

    ''' <summary>
    ''' A private constructor leaves only the shared members usable.
    ''' </summary>
    Private Sub New()
    End Sub

End Class
End Namespace
