Imports System.IO
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeFileSystemInfo
    ''' <summary>
    ''' The engine to run the scripts of a file or folder: one filled from the settings in use.
    ''' </summary>
    <Extension>
    Public Function EngineContext(item As FileSystemInfo) As EngineContext
        Return ValmeZo.EngineContext.Default()
    End Function
End Module
