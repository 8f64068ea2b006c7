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

    ''' <summary>
    ''' The format a format string stands for: Nothing for none, otherwise a custom format with it.
    ''' </summary>
    <Extension>
    Public Function ToFormat(formatString As String) As IFormat
        If String.IsNullOrEmpty(formatString) Then Return Nothing
        Return New CustomFormat With {.StringFormat = formatString}
    End Function
End Module
