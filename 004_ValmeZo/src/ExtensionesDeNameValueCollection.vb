Imports System.Runtime.CompilerServices
Imports System.Collections.Specialized
Imports Sydadex.Sql

Public Module ExtensionesDeNameValueCollection

    ''' <summary>
    ''' Reads the "paramlist" form field, unzips it and deserializes it into the variable
    ''' definitions the form declared. It returns an empty array, never Nothing, so Variables can
    ''' call GetVariable and IsArray on the result without null checks.
    ''' </summary>
    <Extension>
    Public Function ParameterListDefinition(formData As NameValueCollection) _
                                               As IEnumerable(Of ISqlVariable)
        Dim definitions As IEnumerable(Of ISqlVariable) = Nothing
        If formData IsNot Nothing Then
            Dim parameters = formData.GetElement("paramlist")
            If parameters IsNot Nothing Then
                definitions = parameters.UnzipSecure().SydadexDeserializeList(Of ISqlVariable)()
            End If
        End If
        Return If(definitions, New ISqlVariable() {})
    End Function

    <Extension>
    Public Function GetElement(nvc As NameValueCollection, name As String) As String
        ' Both checks are plain null tests, so Nothing comes back for a missing collection or
        ' name; a key that is absent also gives Nothing from the indexer, and several values
        ' stored under one key come back joined by commas.
        If nvc Is Nothing Or name Is Nothing Then Return Nothing
        Return nvc(name)
    End Function

    <Extension>
    Public Function GetValue(nvc As NameValueCollection, sqlVariable As ISqlVariable) As IExpression
        ' The name is read only when a variable is given, so a null variable returns Nothing just
        ' as a missing collection does.
        Dim name = If(sqlVariable IsNot Nothing, sqlVariable.Name, Nothing)
        If nvc Is Nothing Or name Is Nothing Then Return Nothing
        ' A variable whose name is not among the posted keys yields Nothing rather than an empty
        ' constant.
        If nvc.AllKeys.Contains(name) = False Then Return Nothing
        Dim type As Data.SqlDbType = sqlVariable.DataType.ToSqlDbDatatype
        ' The SQL type comes from the definition, not from the text, so the same posted string is
        ' parsed as a list of constants for array variables and as a single constant otherwise.
        If sqlVariable.IsArray Then
            Return nvc(name).ToConstantExpressionList(type)
        Else
            Return nvc(name).ToConstantExpression(type)
        End If
    End Function

    <Extension()>
    Public Function ExtractFormAction(formData As NameValueCollection) As String
        Dim buttonAction = formData?.GetElement("buttonAction")
        Dim dataPage = formData?.GetElement("data")
        ' A posted "buttonAction" wins over "data" when both are present; either one is stored
        ' zipped and is unzipped before it is returned.
        If buttonAction IsNot Nothing Then
            Return buttonAction.UnzipSecure
        ElseIf dataPage IsNot Nothing Then
            Return dataPage.UnzipSecure
        End If
        Return Nothing
    End Function

    <Extension()>
    Public Function ToQueryString(nvc As NameValueCollection) As String
        If nvc Is Nothing Then Return Nothing
        ' Only values are URL-encoded; keys go out as they are. A null value becomes an empty
        ' string, so {a: "x", b: Nothing} gives "a=" plus the encoded x, then "&b=".
        Return String.Join("&", nvc.AllKeys.Select(Function(a) String.Format("{0}={1}", a, If(nvc(a), String.Empty).ToString.UrlEncoded)))
    End Function

    <Extension()>
    Public Function ToExpressionDictionary(nvc As NameValueCollection, optionalVariables As ExpressionDictionary) As ExpressionDictionary
        ' The full dictionary is built first and then trimmed, so a null optionalVariables returns
        ' every posted entry.
        Dim result = ToExpressionDictionary(nvc)
        If optionalVariables Is Nothing Or result Is Nothing Then Return result

        ' The keys are copied to a list so that entries can be removed while looping; only keys
        ' that also appear in optionalVariables survive.
        For Each key In result.Keys.ToList
            If optionalVariables.ContainsKey(key) = False Then
                result.Remove(key)
            End If
        Next
        Return result
    End Function

    <Extension()>
    Public Function ToExpressionDictionary(nvc As NameValueCollection) As ExpressionDictionary
        If nvc Is Nothing OrElse nvc.Count = 0 Then Return Nothing
        Dim cp = "p"
        Dim result As ExpressionDictionary = Nothing
        ' The "p" field holds a zipped dictionary that becomes the base, and every other non-null
        ' field is decoded and overrides it. For example, p holding x=1 and a field x=2 gives x=2.
        If nvc.Contains(cp) Then
            result = nvc(cp).UnzipToExpressionDictionary
        Else
            result = New ExpressionDictionary
        End If
        For Each key In nvc.AllKeys.SkipNulls
            If key = cp Then Continue For
            Dim var = nvc(key).DecodeExpression()
            result.AddOrUpdate(key, var)
        Next
        Return result
    End Function

    <Extension()>
    Public Function GetParameters(nvc As NameValueCollection) As ExpressionDictionary
        Dim cp = "p"
        If nvc Is Nothing OrElse nvc.Count = 0 Then Return Nothing
        ' The sources are tried in a fixed order: "p", then "json", then the raw fields. Unlike
        ' ToExpressionDictionary, a present "p" replaces the other fields instead of merging with
        ' them.
        If nvc.Contains(cp) Then
            Return nvc(cp).ToExpressionDictionary
        ElseIf nvc.Contains("json") Then
            Dim dictio = JsonConverter.Convert(nvc("json"))
            Dim result = New ExpressionDictionary
            For Each key In dictio.Keys
                Dim value = dictio(key)
                ' Each JSON value is first serialized to Sydadex text and then turned into an
                ' expression, whatever type the converter produced.
                result.Add(key, Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(value).ToExpression())
            Next
            Return result
        Else
            Dim result = New ExpressionDictionary
            For Each key In nvc.AllKeys.SkipNulls
                Dim var = nvc(key).DecodeExpression()
                result.AddOrUpdate(key, var)
            Next
            Return result
        End If
    End Function

    <Extension()>
    Public Function ToDictionary(nvc As NameValueCollection) As StringDictionary(Of Object)
        ' The collection must not be Nothing. When "json" is posted, its converted content is
        ' returned and every other field is ignored.
        If nvc.Contains("json") Then
            Return JsonConverter.Convert(nvc("json"))
        End If
        Dim result As New StringDictionary(Of Object)
        For Each key In nvc.AllKeys.SkipNulls
            result.Add(key, nvc(key))
        Next
        Return result
    End Function

    <Extension()>
    Public Iterator Function Variables(nvc As NameValueCollection) As IEnumerable(Of ISqlVariable)
        ' Returning from this iterator ends the sequence, so a null collection yields no
        ' variables.
        If nvc Is Nothing Then Return

        'ya sea por ser utiizado por webcontrols o por practicidad
        'algunas variables estan cuyo nombre inicia por @
        'esto tambien evita conflicto con 'p' el cual proviene 
        'del webcontrol de multiselección
        Dim definitions = nvc.ParameterListDefinition()
        For Each key In nvc.AllKeys
            If key = "p" Then
                ' "p" carries a possibly zipped list of complete variables, and these are yielded
                ' without further lookup.
                For Each v In nvc(key).TryUnzip.SydadexDeserializeList(Of ISqlVariable)
                    Yield v
                Next
            ElseIf key?.StartsWith("@") And Not definitions.IsArray(key) Then
                Dim var = definitions.GetVariable(key)
                If var IsNot Nothing Then
                    ' The value is looked up under the definition's Name, while the yielded
                    ' variable takes the form key and the definition's DataType.
                    Dim item = nvc.GetValue(var)
                    Dim result As New SqlVariable(key, item) With {.DataType = var.DataType}
                    Yield result
                End If
            End If
        Next

    End Function
End Module
