Imports System.IO
Imports System.Runtime.CompilerServices

Partial Public Module ExtensionesDeFileInfo
    ''' <summary>
    ''' The Sydadex XML of the file, without its YAML header.
    ''' </summary>
    <Extension>
    Public Function ReadSydadexXml(fi As FileInfo) As ICmlElement
        Return fi.ReadAllText.RemoveYamlHeader.ToSydadexXml
    End Function
End Module
