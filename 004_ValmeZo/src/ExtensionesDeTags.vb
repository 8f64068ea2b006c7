' Reads typed settings out of tag dictionaries: name and key checks for plain dictionaries, and
' Eval, Is and Visible for StringDictionary, which pass the raw value from tags.Eval through
' CreateFrom to the requested type.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql
Imports ValmeZo.Language

<Extension()>
Public Module ExtensionesDeTags

    <Extension()> Public Function Name(tags As Dictionary(Of String, Object)) As String

        ' A Nothing dictionary makes the null-conditional yield Nothing, which is not True, so the
        ' method returns Nothing.
        If tags?.ContainsKey("name") = True Then

            Return tags("name")

        End If

        Return Nothing

    End Function

    <Extension()> Public Function Existe(tags As Dictionary(Of String, Object), key As String) As Boolean

        Return tags?.ContainsKey(key) = True

    End Function

    <Extension()> Public Function Eval(Of T)(tags As StringDictionary(Of Object), key As String) As T

        Dim rdo = tags.Eval(key)
        ' When the conversion yields Nothing and T is a value type, CType gives its default, such
        ' as False or 0.
        Return CType(GetType(T).CreateFrom(rdo, Nothing), T)

    End Function

    <Extension()> Public Function [Is](tags As StringDictionary(Of Object), key As String,
                                       Optional predetminado As Boolean = False) As Boolean

        If Not tags.ContainsKey(key) Then Return predetminado

        Return Eval(Of Boolean)(tags, key)

    End Function

    <Extension()> Public Function [Is](tags As StringDictionary(Of Object), key As String,
                                      values As String) As Boolean

        If Not tags.ContainsKey(key) Then Return False

        Return values.EsIgualA(tags(key).ToString)

    End Function

    <Extension()> Public Function Eval(Of T)(tags As StringDictionary(Of Object), key As String, predeterminado As T) As T

        Dim rdo = tags.Eval(key)
        Dim rdo2 = GetType(T).CreateFrom(rdo, Nothing)

        If rdo2 Is Nothing Then Return predeterminado

        Return CType(rdo2, T)

    End Function

    <Extension()> Public Function Visible(tags As StringDictionary(Of Object)) As Boolean

        ' A missing visible key means visible; otherwise the stored value decides.
        Return Not tags.ContainsKey("visible") OrElse tags.Eval(Of Boolean)("visible")

    End Function

End Module
