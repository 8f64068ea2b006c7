Imports System.Runtime.CompilerServices
Imports System.Reflection

''' <summary>
''' Small helpers that the WPF dialogs (014) call on model, text, address, file and type values.
''' </summary>
Public Module ExtensionesParaDorsaVel
    ''' <summary>A definition with an item list is a folder of definitions.</summary>
    <Extension>
    Public Function IsDirectory(definition As ICatalogDefinition) As Boolean
        Return definition.Items IsNot Nothing
    End Function

    <Extension>
    Public Function IsDirectory(definition As IReportDefinition) As Boolean
        Return definition.Items IsNot Nothing
    End Function

    ''' <summary>Another item of its catalog has the same name, so only its Guid tells them apart.</summary>
    <Extension>
    Public Function IsDuplicate(item As ICommonBusinessItem) As Boolean
        Return item.Catalog?.Items.EmptyIfNull.Count(Function(i) String.Equals(i.Name, item.Name, StringComparison.OrdinalIgnoreCase)) > 1
    End Function

    ''' <summary>The file's path from the folder, or Nothing when the file is not inside it.</summary>
    <Extension>
    Public Function RutaRelativaONada(directory As IO.DirectoryInfo, file As IO.FileInfo) As String
        Dim root = directory.FullName.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        Return If(file.FullName.StartsWith(root, StringComparison.OrdinalIgnoreCase), directory.RutaRelativa(file), Nothing)
    End Function

    <Extension>
    Public Function ToFileLocation(path As String) As FileLocation
        Return New IO.FileInfo(path).ToFileLocation
    End Function

    <Extension>
    Public Function InvokeConstructor(type As Type) As Object
        Return Activator.CreateInstance(type)
    End Function

    ''' <summary>The name its SDL attribute gives the type, else the type's own name.</summary>
    <Extension>
    Public Function SDLOrName(type As Type) As String
        Return If(type.GetCustomAttribute(Of SDL)?.Name, type.Name)
    End Function

    ''' <summary>The values themselves when they are already of the type, else a type built from them; Nothing when neither works.</summary>
    <Extension>
    Public Function TryCreateFrom(type As Type, values As Object()) As Object
        If type.IsInstanceOfType(values) Then Return values
        Try
            Return Activator.CreateInstance(type, values)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    <Extension>
    Public Function NullIfEmpty(Of T)(list As List(Of T)) As List(Of T)
        Return If(list Is Nothing OrElse list.Count = 0, Nothing, list)
    End Function

    <Extension>
    Public Function ToLista(items As IEnumerable) As List(Of Object)
        Return items.Cast(Of Object).ToList
    End Function

    <Extension>
    Public Function ListaACadena(items As IEnumerable(Of String), separator As String) As String
        Return If(items Is Nothing, Nothing, String.Join(separator, items))
    End Function

    <Extension>
    Public Function JoinLines(lines As IEnumerable(Of String)) As String
        Return String.Join(Environment.NewLine, lines)
    End Function

    ''' <summary>The absolute address the text names, or Nothing.</summary>
    <Extension>
    Public Function TryToUri(text As String) As Uri
        Dim result As Uri = Nothing
        Uri.TryCreate(text, UriKind.Absolute, result)
        Return result
    End Function

    <Extension>
    Public Function IsWellFormedAbsoluteUri(uri As Uri) As Boolean
        Return uri IsNot Nothing AndAlso uri.IsAbsoluteUri AndAlso Uri.IsWellFormedUriString(uri.OriginalString, UriKind.Absolute)
    End Function

    <Extension>
    Public Sub LogException(ex As Exception)
        Trace.TraceError(ex.ToString)
    End Sub

    ''' <summary>The value written with a String.Format pattern of one value ("{0:N2}").</summary>
    <Extension>
    Public Function ApplyFormatTo(pattern As String, value As Object) As String
        Return String.Format(pattern, value)
    End Function

    ''' <summary>Adds the CSS declarations to the element's style attribute.</summary>
    <Extension>
    Public Sub AddStyle(element As XElement, style As String)
        element.SetAttributeValue("style", element.Attribute("style")?.Value & style)
    End Sub

    <Extension>
    Public Sub AddItem(Of T)(container As IContainer(Of T), item As T)
        container.Items = container.Items.EmptyIfNull.Concat({item}).ToList
    End Sub

    ''' <summary>Inserts the item before the item at the given position.</summary>
    <Extension>
    Public Sub InsertItem(Of T)(container As IContainer(Of T), item As T, position As IContainer(Of T))
        Dim items = container.Items.EmptyIfNull.ToList
        Dim index = items.FindIndex(Function(i) Equals(i, position))
        items.Insert(If(index < 0, items.Count, index), item)
        container.Items = items
    End Sub

    <Extension>
    Public Sub RemoveItem(Of T)(container As IContainer(Of T), item As IContainer(Of T))
        container.Items = container.Items.EmptyIfNull.Where(Function(i) Not Equals(i, item)).ToList
    End Sub

    ''' <summary>The engine settings the folder keeps itself (what SaveObject wrote), or Nothing.</summary>
    <Extension>
    Public Function OwnEngineContextHeader(folder As IO.DirectoryInfo) As IEngineContext
        Return folder.ReadObject(Of IEngineContext)()
    End Function
End Module
