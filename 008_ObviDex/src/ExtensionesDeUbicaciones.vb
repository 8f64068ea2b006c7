Imports System.Runtime.CompilerServices
Imports ValmeZo

''' <summary>
''' The locations Dashboard.Abrir opens a path or a server's report from.
''' </summary>
Friend Module ExtensionesDeUbicaciones

    <Extension>
    Public Function ToFileLocation(path As String) As IFileLocation
        Return New IO.FileInfo(path).ToFileLocation
    End Function

    ''' <summary>
    ''' The report's file, when the definition has one.
    ''' </summary>
    <Extension>
    Public Function InvariantAddress(definition As IReportDefinition) As IFileLocation
        Return TryCast(definition?.Location, IFileLocation)
    End Function

End Module
