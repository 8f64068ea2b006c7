Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices

''' <summary>
''' The YAML front matter of site files: "Key: value" lines between two "---" lines at the top,
''' as LinesIgnoringYaml skips them.
''' </summary>
Public Module ExtensionesDeYaml

    Private Const YamlMark As String = "---"

    ''' <summary>
    ''' The front matter of the file; an empty Yaml when the first line is no "---".
    ''' </summary>
    <Extension>
    Public Function ExtraerYaml(fi As FileInfo) As Yaml
        Dim lines = File.ReadAllLines(fi.FullName)
        Dim header = If(lines.FirstOrDefault = YamlMark, lines.Skip(1).TakeWhile(Function(l) l <> YamlMark), {})
        Return New Yaml(String.Join(vbLf, header)) With {.FileInfo = fi}
    End Function

    ''' <summary>
    ''' The layout a page or layout file names in its front matter; Nothing when it names none.
    ''' </summary>
    <Extension>
    Public Function Layout(fi As FileInfo) As String
        Return CStr(fi.ExtraerYaml.GetValue("Layout"))
    End Function

    ''' <summary>
    ''' Sets the writable properties of target that the keys name (any case); the other keys, and
    ''' values that don't fit their property, go into additional.
    ''' </summary>
    <Extension>
    Public Sub YamlDeserializeInto(yaml As Yaml, target As Object, additional As IDictionary)
        For Each key In yaml.ExistingKeys
            Dim value = yaml.GetValue(key)
            Dim p = target.GetType.GetProperty(key, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            Try
                If p Is Nothing OrElse Not p.CanWrite Then Throw New MissingMemberException(key)
                p.SetValue(target, ConvertTo(value, p.PropertyType))
            Catch ex As Exception
                additional(key) = value
            End Try
        Next
    End Sub

    Private Function ConvertTo(value As Object, type As Type) As Object
        If value Is Nothing OrElse type.IsInstanceOfType(value) Then Return value
        If type.IsAssignableFrom(GetType(List(Of String))) AndAlso TypeOf value Is IEnumerable Then
            Return (From v In CType(value, IEnumerable).Cast(Of Object)() Select CStr(v)).ToList
        End If
        Return System.Convert.ChangeType(value, If(Nullable.GetUnderlyingType(type), type), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The readable properties that T declares (and the interfaces it inherits), as YAML; empty
    ''' and unset dates are left out, as Yaml leaves them. A dictionary holds the keys that no
    ''' property took (see YamlDeserializeInto), so its entries go back at the top.
    ''' </summary>
    <Extension>
    Public Function YamlSerialize(Of T)(obj As Object) As String
        Dim yaml As New Yaml
        For Each p In GetType(T).GetInterfaces.Concat({GetType(T)}).SelectMany(Function(type) type.GetProperties).Where(Function(pr) pr.CanRead)
            Dim dictionary = TryCast(p.GetValue(obj), IDictionary)
            If dictionary Is Nothing Then
                yaml.AddOrUpdateValue(p.Name, p.GetValue(obj))
            Else
                For Each key In dictionary.Keys
                    yaml.AddOrUpdateValue(CStr(key), dictionary(key))
                Next
            End If
        Next
        Return yaml.Serialize
    End Function

    ''' <summary>
    ''' The text with the YAML block on top.
    ''' </summary>
    <Extension>
    Public Function AddYamleHeader(text As String, yaml As String) As String
        Return String.Join(vbCrLf, YamlMark, yaml.TrimEnd, YamlMark, text)
    End Function

    ''' <summary>
    ''' The file of that name in the folder or the nearest folder above it; Nothing when none has it.
    ''' </summary>
    <Extension>
    Public Function FindOut(dir As DirectoryInfo, fileName As String) As FileInfo
        While dir IsNot Nothing
            Dim candidate = New FileInfo(Path.Combine(dir.FullName, fileName))
            If candidate.Exists Then Return candidate
            dir = dir.Parent
        End While
        Return Nothing
    End Function

End Module
