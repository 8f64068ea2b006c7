' Reads directory information for the current machine from the LDAP RootDSE entry.
' ComputerDomainName is resolved once and cached: it starts as the machine name and is replaced by
' the NetBIOS name of the partition whose DNS root matches the server's ldapServiceName.
' ActiveDirectoryRoot builds an LDAP path from the default naming context and falls back to a
' WinNT path when that lookup fails. RootGroup wraps that path once, when the module is
' initialised, and IsInActiveDirectory tests its prefix.
Imports System.DirectoryServices
Imports ValmeZo
Imports ValmeZo.Language

Public Module ActiveDirectory

    Private _ComputerDomainName As String
    Private _RootGroup As New ActiveDirectoryGroup(ActiveDirectoryRoot)

    Public ReadOnly Property RootGroup As ActiveDirectoryGroup
        Get
            Return _RootGroup
        End Get
    End Property

    Public ReadOnly Property ComputerDomainName As String
        Get

            ' Nothing means not yet resolved, so after the first call the value is never computed
            ' again, even when the lookup failed and left the machine name.
            If _ComputerDomainName Is Nothing Then
                _ComputerDomainName = Device.ComputerName

                ' Any failure in the lookup is swallowed, so callers get the machine name instead
                ' of an exception.
                Try
                    Using rootDSE As New DirectoryEntry("LDAP://RootDSE")

                        ' Only the text before the first colon of ldapServiceName is kept, as the
                        ' DNS root to match against.
                        Dim dns As String = rootDSE.Properties("ldapServiceName").Value.ToString.Split(":").First
                        Dim config = rootDSE.Properties("configurationNamingContext").Item(0).ToString

                        Using de As New DirectoryEntry("LDAP://cn=Partitions," & config)

                            Using src As New DirectorySearcher(de)
                                ' Requiring netBIOSName=* skips partitions without a NetBIOS name,
                                ' and OneLevel searches only the direct children of the Partitions
                                ' container.
                                src.Filter = String.Format("(&(objectcategory=Crossref)(dnsRoot={0})(netBIOSName=*))", dns)
                                src.SearchScope = SearchScope.OneLevel
                                src.PropertiesToLoad.Add("netbiosname")

                                Dim sr As SearchResult = src.FindOne

                                ' With no match, the machine name set above stays as the result.
                                If sr IsNot Nothing Then
                                    _ComputerDomainName = sr.Properties("netbiosname")(0).ToString
                                End If
                            End Using
                        End Using
                    End Using
                Catch ex As Exception
                End Try

            End If

            Return _ComputerDomainName

        End Get
    End Property

    Public ReadOnly Property ActiveDirectoryRoot As String
        Get
            'https://stackoverflow.com/questions/2510333/how-to-obtain-the-root-domain-path-in-c-sharp
            Try
                Using rootDE As New DirectoryEntry("LDAP://rootDSE")
                    Dim defaultNamingContext = CStr(rootDE.Properties("defaultNamingContext").Value)
                    Return "LDAP://" & defaultNamingContext
                End Using
            Catch
                ' this assumes a local computer active directory (WinNT) - untested
                Return "WinNT://" & Device.ComputerName
            End Try
        End Get
    End Property

    Public ReadOnly Property IsInActiveDirectory As Boolean
        Get
            ' True only when the RootDSE lookup succeeded at initialisation, because the WinNT
            ' fallback path fails this prefix test.
            Return RootGroup.Path.StartsWith("LDAP://")
        End Get
    End Property

End Module
