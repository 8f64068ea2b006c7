Imports Microsoft.Win32

''' <summary>
'''<![CDATA[
'''     [HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full]
'''     "Release" = 378675
'''     "Version" = "4.5.1"
'''     "TargetVersion" = "4.5"
'''     "VersionFriendlyName" = ".NET Framework 4.5.1"
'''     Raiz = HKLM
'''     SubRaiz = SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full
'''     Clave = Release
'''     Tipo = REG_DWORD
'''     Valor = 378675
''']]>
'''  NET Framework and Windows/setup build version numbers
'''https://msdn.microsoft.com/en-us/library/hh925568(v=vs.110).aspx
''' </summary>
<Registry(RegistryHive.LocalMachine, "SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full")>
Public Class NetFrameworkRegistryKey
    Inherits RegisterKey(Of NetFrameworkRegistryKey)

#Region "Properties"


    ''' <summary>
    ''' Versión de substitución interna en el registro de windows.
    ''' Se substituye por cada versión de la herramienta del directorio de instalación
    ''' </summary>
    ''' <value></value>
    Public Shared ReadOnly Property Release As Integer
        Get
            Return GetValue()
        End Get
    End Property
#End Region
End Class
