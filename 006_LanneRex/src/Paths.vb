''' <summary>
''' Builds pack URIs for files embedded as resources in the LanneRex assembly, and groups the Trxer
''' report assets as shared read-only values.
''' </summary>
Public Structure Paths

    Private Shared Function GenerateAbsolutePath(relativePath As String) As ResourcePathString
        Const FormatBasis As String = "pack://application:,,,/LanneRex;component/{0}"
        ' Leading slashes and backslashes are trimmed, so "/Trxer/x" and "Trxer/x" both give
        ' ".../component/Trxer/x" with no doubled separator.
        Return String.Format(FormatBasis, relativePath.TrimStart("/"c, "\"c))
    End Function

    Public Structure Trxer

        ''' <summary>
        ''' Must match the prefix built by GenerateAbsolutePath so the files below sit under this
        ''' folder.
        ''' </summary>
        Public Const FolderPath As String = "pack://application:,,,/LanneRex;component/Trxer"
        ''' <summary>
        ''' These fields are set once, when the structure's shared members are first initialized.
        ''' </summary>
        Public Shared ReadOnly MainCss As ResourcePathString = GenerateAbsolutePath("Trxer/Trxer.css")
        Public Shared ReadOnly FunctionsJs As ResourcePathString = GenerateAbsolutePath("Trxer/functions.js")
        Public Shared ReadOnly TableCss As ResourcePathString = GenerateAbsolutePath("Trxer/TrxerTable.css")
        Public Shared ReadOnly Template As ResourcePathString = GenerateAbsolutePath("Trxer/Trxer.xslt")

    End Structure
End Structure
