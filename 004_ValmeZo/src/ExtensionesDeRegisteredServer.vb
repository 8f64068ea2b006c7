' Clears a registered server's catalog and report last-updated times. It is visible only inside
' this assembly.
Imports System.Runtime.CompilerServices
Public Module ExtensionesDeRegisteredServer
    <Extension>
    Friend Sub ResetUpdateTime(server As IRegisteredServer)
        server.LastTimeCatalogsUpdated = Nothing
        server.LastTimeReportsUpdated = Nothing
    End Sub
End Module
