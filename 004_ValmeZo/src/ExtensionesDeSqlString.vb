' Turns a SqlString into Sydadex instructions by parsing its text through the string overload of
' ToInstructions.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeSqlString
    <Extension()>
    Public Function ToInstructions(code As SqlString) As IEnumerable(Of Sydadex.Sql.IInstruccion)
        Return code.ToString().ToInstructions
    End Function

End Module
