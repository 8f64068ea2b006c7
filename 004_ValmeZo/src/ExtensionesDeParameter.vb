Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeParameter
    <Extension()>
    Public Function GetVariable(vars As IEnumerable(Of ISqlVariable), name As String) As ISqlVariable
        If vars Is Nothing Or name Is Nothing Then Return Nothing
        ' The name is compared with any leading "@" removed, so "@id" and "id" find the same
        ' definition; when several match, the first one wins.
        Return vars.Where(Function(p) p.ParamKey.EsIgualA(name.TrimStart("@"c))).FirstOrDefault
    End Function
    <Extension()>
    Public Function IsArray(vars As IEnumerable(Of ISqlVariable), name As String) As Boolean
        Dim var = vars.GetVariable(name)
        ' False covers both a missing variable and a non-array one.
        Return var IsNot Nothing AndAlso var.IsArray
    End Function
    <Extension()>
    Public Function GetValue(vars As IEnumerable(Of ISqlVariable), name As String) As IExpression
        Dim variable = vars.GetVariable(name)
        If variable Is Nothing Then Return Nothing
        Return variable.Expression
    End Function

    <Extension()>
    Public Function Clone(source As IEnumerable(Of Parameter)) As IEnumerable(Of Parameter)
        ' ToList builds the clones once; a lazy Select would produce new clones on every
        ' enumeration.
        Return source.Select(Function(param) param.Clone).ToList
    End Function

    <Extension()>
    Public Function OnlyAssigned(parameters As IEnumerable(Of Parameter)) As IEnumerable(Of Parameter)
        Return parameters.Where(Function(p) p.IsAssigned).ToList
    End Function

    <Extension()>
    Public Sub CopyValuesFrom(target As IEnumerable(Of Parameter), source As IEnumerable(Of Parameter))
        For Each param In target
            ' Each target takes its value from the first source with an equivalent key; when none
            ' matches, CopyValue receives Nothing.
            param.CopyValue(source.FirstOrDefault(Function(p) param.Key.EsEquivalente(p.Key)))
        Next
    End Sub

    <Extension()>
    Public Function ConcatOnlyNews(target As IEnumerable(Of Parameter), source As IEnumerable(Of Parameter)) As IEnumerable(Of Parameter)
        ' An empty target gives clones of the source, while an empty source gives the target back
        ' unchanged and uncopied.
        If target.IsNullOrEmpty Then
            Return source.Clone
        End If
        If source.IsNullOrEmpty Then
            Return target
        End If
        For Each param In source
            If target.FirstOrDefault(Function(p) p.Key.EsEquivalente(param.Key)) Is Nothing Then
                ' Because target grows inside the loop, a later source parameter equivalent to one
                ' just added is skipped too, so each key is added once.
                target = target.Concat({param.Clone})
            End If
        Next
        Return target.ToList
    End Function

    <Extension()>
    Public Function SydadexSql(param As Parameter) As String
        Return String.Format("{0} = {1}", param.Key, If(param.Value Is Nothing, _
                                                      "NULL",
                                                      param.Value.SydadexSql))
    End Function
    <Extension()>
    Public Function ToQueryHeader(paramList As IEnumerable(Of Parameter)) As String
        If paramList.IsNullOrEmpty Then Return String.Empty
        ' Two unassigned parameters a and b give "With (a = NULL, b = NULL)"; a null or empty list
        ' gives an empty string.
        Return String.Format("With ({0})", String.Join(", ", paramList.Select(Function(param) param.SydadexSql)))
    End Function

End Module
