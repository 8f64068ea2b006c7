Option Strict On
Imports System.Runtime.CompilerServices


Public Module ExtensionesDeOrderMode
    <Extension>
    Public Function SydadexSql(order As OrderMode) As String
        ' Any value other than the two named modes gives an empty string, so no direction keyword
        ' is emitted.
        Select Case order
            Case OrderMode.Ascending : Return "ASC"
            Case OrderMode.Descending : Return "DESC"
            Case Else : Return String.Empty
        End Select
    End Function
End Module
