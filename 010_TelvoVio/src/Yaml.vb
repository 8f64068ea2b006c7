' Holds YAML data as a string-keyed dictionary, filled from a file, from YAML text or through
' AddOrUpdateValue, and written back by Serialize. AddOrUpdateValue drops Nothing values and
' Date.MinValue dates, so a skipped value reads back like a missing key. Parse and serialization
' failures give empty results instead of exceptions.
Imports YamlDotNet.Serialization
Imports Sydadex.Sql

Public Class Yaml
    Public ReadOnly Dic As StringDictionary(Of Object) = New StringDictionary(Of Object)
    Public FileInfo As IO.FileInfo
    ''' <summary>
    ''' Agrega o actualiza un valor.
    ''' </summary>
    ''' <param name="key">Clave</param>
    ''' <param name="value">Valor</param>
    ''' <remarks></remarks>
    Public Sub AddOrUpdateValue(key As String, value As Object)
        Try
            ' An unstorable value is dropped silently, and an existing entry under that key keeps
            ' its old value.
            If EsValorGuardable(value) Then
                Dic.AddOrUpdateItem(key, value)
            End If
        Catch excepcion As Exception
            ' Any dictionary failure is rethrown with the key in the message and the original as
            ' the inner exception.
            Throw New SydadexException(String.Format("Problema al agregar la clave '{0}'", key), excepcion)
        End Try
    End Sub
    Public Sub New()
    End Sub
    Public Sub New(fi As IO.FileInfo)
        Me.New(fi.ReadAllText)
        FileInfo = fi
    End Sub
    Public Function IsEmpty() As Boolean
        Return Dic.Count = 0
    End Function
    Public Function ExistingKeys() As IEnumerable(Of String)
        Return Dic.Select(Function(k) k.Key).ToList
    End Function
    Public Sub New(yaml As String)
        Dim TextoDeserializado As Dictionary(Of Object, Object) = Deserialize(yaml)
        ' Root keys are converted to strings on insertion; nested values are stored as the
        ' deserializer produced them.
        If TextoDeserializado IsNot Nothing Then
            For Each key As Object In TextoDeserializado.Keys
                AddOrUpdateValue(key, TextoDeserializado.Item(key))
            Next
        End If
    End Sub
    ' <summary>
    ''' Transforma un archivo yaml en un diccionario
    ''' </summary>
    ''' <param name="yaml">Texto en formato yaml</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function Deserialize(yaml As String) As Dictionary(Of Object, Object)
        Dim TextoDeserializado As Dictionary(Of Object, Object)
        Try
            Dim SerialBuilder = New Deserializer()
            Dim io As System.IO.StringReader = New System.IO.StringReader(yaml)
            Dim txt = SerialBuilder.Deserialize(io)
            ' A document whose root is not a mapping fails this cast and, like invalid YAML,
            ' yields an empty dictionary.
            TextoDeserializado = CType(txt, Dictionary(Of Object, Object))
        Catch excepcion As Exception
            TextoDeserializado = New Dictionary(Of Object, Object)
        End Try
        Return TextoDeserializado
    End Function
    ''' <summary>
    ''' Transforma un diccionario en un archivo YAML
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Serialize() As String
        ' Empty content and serializer errors both return an empty string, so callers cannot tell
        ' them apart.
        If Not Dic.IsEmpty Then
            Try
                Dim Serializador = New Serializer()
                Using writer As New Global.System.IO.StringWriter
                    Serializador.Serialize(writer, Dic)
                    Return writer.GetStringBuilder.ToString
                End Using
            Catch ex As Exception
                Return String.Empty
            End Try
        Else
            Return String.Empty
        End If

    End Function
    Public Function GetValue(name As String) As Object
        If IsDefined(name) Then
            Return Me.Dic(name)
        Else
            Return Nothing
        End If
    End Function
    Public Function GetValue(Of T)(propertyName As String, Optional [default] As T = Nothing) As T
        ' A stored value is converted to T by Visual Basic conversion rules; a missing key yields
        ' Nothing, which returns default for reference and nullable types.
        Dim Valor As T = GetValue(propertyName)
        If Valor Is Nothing Then
            Return [default]
        End If
        Return Valor
    End Function
    Protected Function IsDefined(name As String) As Boolean
        Return Dic.ContainsKey(name)
    End Function
    Public Function EsValorGuardable(obj As Object)
        If obj Is Nothing Then
            Return False
        ElseIf TypeOf obj Is Date Then
            ' Date.MinValue stands for an unset date, the value of a Date that was never assigned.
            Return Not CDate(obj).Equals(Date.MinValue)
        Else
            Return True
        End If
    End Function
    Public ReadOnly Property ExpressionDictionary As ExpressionDictionary
        Get
            ' A new dictionary is built on every read, with each value passed through
            ' SydadexSerialize and ToExpression; edits to it never reach Dic.
            Dim ed = New ExpressionDictionary
            For Each Key In Dic.Keys
                ed.Add(Key, CoreModule.SydadexSerialize(Dic(Key)).ToExpression(Nothing))
            Next
            Return ed
        End Get
    End Property
End Class
