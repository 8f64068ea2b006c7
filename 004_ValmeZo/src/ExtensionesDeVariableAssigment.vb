Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeVariableAssigment

    <Extension>
    Function UrlEncoded(v As ISqlVariable) As String
        Dim serialized$ = v.Expression.SydadexSql.SydadexDeserialize(Of Object).ToString
        ' Name and value are both URL-encoded so "=" or "&" inside them cannot split the pair.
        Return String.Format("{0}={1}", ExtensionesDeString.UrlEncoded(v.Name.Desencorcheta), ExtensionesDeString.UrlEncoded(serialized))
    End Function

    <Extension>
    Function UrlEncoded(lista As IEnumerable(Of ISqlVariable)) As String
        ' Query-string form; an empty list gives an empty string.
        Return String.Join("&", lista.Select(Function(v) v.UrlEncoded))
    End Function

    ''' <summary>
    ''' Devuelve la variable <paramref name="v"/> con una expresión que es su evaluación <paramref name="row"/> en el <paramref name="engine"/>.
    ''' Si el <paramref name="engine"/> es default (Nothing o con Connection Nothing), Devuelve la variable <paramref name="v"/> sin modificar.
    ''' </summary>
    ''' <param name="v">Variable a evaluar</param>
    ''' <param name="engine">Motor</param>
    ''' <param name="row">Contexto de la evaluación: codigo compilado y diccionario de resultados.</param>
    <Extension()>
    Function EvaluateAssignment(v As ISqlVariable, engine As EngineContext, row As DataRow) As ISqlVariable
        ' Without an engine or connection the variable is returned unchanged.
        If engine?.Connection IsNot Nothing Then
            ' The evaluated value is serialized back to text so it can be embedded in the
            ' instruction below.
            Dim pSerialized = v.Expression.Evaluate(row, engine).SydadexSerialize
            ' Single throws unless tag "x" yields exactly one variable.
            Dim pInstruc As IInstruccion = String.Format("<<x=({0}={1})>>print 0", v.Name, pSerialized).SydadexDeserialize(Of IInstruccion)
            ' La asignación devuelve (variable, valor) asi que añado un print para devolver el valor que quiero.
            ' Y luego la retiro.
            Return pInstruc.Tags.Eval(Of IEnumerable(Of ISqlVariable))("x").Single
        End If
        Return v
    End Function

    <Extension()>
    Function ToDictionary(params As IEnumerable(Of ISqlVariable), engine As EngineContext) As Dictionary(Of String, Object)
        Dim dict As New Dictionary(Of String, Object)
        If params IsNot Nothing Then
            For Each v In params
                ' Add throws on a repeated name; keys keep the names exactly as stored.
                dict.Add(v.Name, v.Expression.Evaluate(engine))
            Next
        End If
        Return dict
    End Function

End Module
