' Extends StringDictionary(Of Object) with an add that keeps existing keys and a serializer to one
' line.
Imports Sydadex.Sql
Imports System.Runtime.CompilerServices

<Extension()>
Public Module ExtensionesDeStringDictionary

    <Extension()> Public Sub AddIfNotExists(dic As StringDictionary(Of Object), key As String, obj As Object)

        ' An existing key keeps its first value; the new one is dropped.
        If Not dic.ContainsKey(key) Then dic.Add(key, obj)

    End Sub

    <Extension()> Public Function Serialize(dic As StringDictionary(Of Object)) As String

        Dim rdo As New List(Of String)

        For Each k In dic.Keys

            rdo.Add(String.Format("{0}={1}", k, dic(k).SydadexSerialize))

        Next

        Return String.Join(", ", rdo)

    End Function
End Module
