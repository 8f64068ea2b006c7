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

    ''' <summary>
    ''' Whether the file carries a valid signature. No signing scheme exists in the program, so no
    ''' file counts as signed, and the readers of signed files read none.
    ''' </summary>
    <Extension>
    Public Function IsSqlSigned(file As FileInfo) As Boolean
        Return False
    End Function
End Module
