Imports System.Runtime.CompilerServices

Public Module ExtensionesDeFormat
    <Extension>
    Public Function IsImage(format As IFormat) As Boolean
        Return TypeOf format Is ImageFormat
    End Function

    <Extension>
    Public Function IsHyperlink(format As IFormat) As Boolean
        Return TypeOf format Is BasicFormat AndAlso DirectCast(format, BasicFormat).FormatType = BasicFormatTypes.Hyperlink
    End Function
End Module
