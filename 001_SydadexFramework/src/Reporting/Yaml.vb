Imports System.IO
Imports System.Dynamic
Imports YamlDotNet.Serialization

Namespace Reporting
Public Class Yaml
    Inherits DynamicObject
    ' Variable para almacenar los datos
    Private dic As Dictionary(Of String, Object)

    Public Sub New(fi As FileInfo)
        Me.New(My.Computer.FileSystem.ReadAllText(fi.FullName, Text.Encoding.UTF8))
    End Sub
    Public Sub New(yaml As String)
        Me.New(Deserialize(yaml))
    End Sub
    Private Sub New(data As Dictionary(Of Object, Object))
        ' Inicializamos
        dic = New Dictionary(Of String, Object)()
        ' Recorremos las keys y se la pasamos al método
        data.Keys.ToList().ForEach(Sub(s As String)
                                       dic.Add(s.ToLower(), ToDynamic(data(s)))
                                   End Sub)
    End Sub

    ' Deserializar el YAML a diccionario
    Private Shared Function Deserialize(yaml As String) As Dictionary(Of Object, Object)
        Dim Des = New Deserializer()
        Return DirectCast(Des.Deserialize(New StringReader(yaml)), Dictionary(Of Object, Object))
    End Function

    Private Function ToDynamic(value As Object) As Object
        ' Si el valor que se pide es un diccionario, lo mapeamos con Yaml 
        If TypeOf value Is Dictionary(Of Object, Object) Then
            Return New Yaml(DirectCast(value, Dictionary(Of Object, Object)))
            ' Si es un array, recorremos cada valor del mismo y los devolvemos
        ElseIf TypeOf value Is List(Of Object) Then
            Return DirectCast(value, List(Of Object)).Select(Function(v) ToDynamic(v)).ToList()
        End If
        Return value
    End Function

    ' Obtener leyendo el diccionario
    Public Overrides Function TryGetMember(binder As GetMemberBinder, ByRef result As Object) As Boolean
        Dim key = binder.Name.ToLower()
        If dic.ContainsKey(key) Then
            result = dic(key)
        Else
            If Not MyBase.TryGetMember(binder, result) Then
                result = Nothing
            End If
        End If
        Return True
    End Function

    ' Setter manipulando el propio diccionario
    Public Overrides Function TrySetMember(binder As SetMemberBinder, value As Object) As Boolean
        Dim key = binder.Name.ToLower()

        ' Como el diccionario de YamlDotNet no admite KeySensitive, convertimos los nombres en minusculas
        If (Not dic.ContainsKey(binder.Name.ToLower())) Then
            dic.Add(key, value)
        Else
            dic(key) = value
        End If
        Return True
    End Function
End Class
End Namespace
