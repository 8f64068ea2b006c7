Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

''' <summary>
''' Extensiones para objetos tipo <see cref="AccessiblePath"/>.
''' </summary>
<HideModuleName()>
Public Module ExtensionesDeAccessiblePath
    ''' <summary>
    ''' Indica si la lista de rutas especificada contiene una ruta en específico.
    ''' </summary>
    ''' <param name="accessiblePaths">Lista de rutas.</param>
    ''' <param name="path">Ruta buscada.</param>
    <Extension>
    Public Function ContainsPath(accessiblePaths As IEnumerable(Of AccessiblePath), path As String) As Boolean
        ' An empty or missing path means the root itself, so any non-null list, even an empty one,
        ' counts as containing it.
        If path.IsNullOrEmpty Then
            Return accessiblePaths IsNot Nothing
        Else
            Return accessiblePaths.FindPath(path) IsNot Nothing
        End If
    End Function
    ''' <summary>
    ''' Busca la ruta especificada dentro de las rutas accesibles.
    ''' </summary>
    ''' <param name="accessiblePaths">Listado de rutas.</param>
    ''' <param name="path">Ruta a buscar (Ej. <c>files/examples/example.txt</c>).</param>
    ''' <returns>Devuelve la ruta encontrada o nada si no existe.</returns>
    <Extension>
    Public Function FindPath(accessiblePaths As IEnumerable(Of AccessiblePath), path As String) As AccessiblePath
        ' Leading and trailing slashes are dropped, so "/files/examples/" and "files/examples"
        ' both become the two segments files and examples.
        Dim parts = path.TrimStartingSlash.TrimFinalSlash.Split("/")
        ' A synthetic root wraps the list so the first segment is matched like any other child
        ' level.
        Dim current As New AccessiblePath With {.Items = accessiblePaths}
        For Each p In parts
            current = current.Items.EmptyIfNull.FirstOrDefault(Function(part) part.Path = p)
            ' The first unmatched segment ends the walk, and the method returns Nothing.
            If current Is Nothing Then Exit For
        Next
        Return current
    End Function
    ''' <summary>
    ''' Devuelve todas las rutas de archivo que existen dentro de las rutas accesibles especificadas.
    ''' </summary>
    ''' <param name="accessiblePaths">Rutas accesibles.</param>
    <Extension>
    Public Function AllFiles(accessiblePaths As IEnumerable(Of AccessiblePath)) As IEnumerable(Of AccessiblePath)
        Return accessiblePaths.AllItems.Where(Function(path) path.IsFile)
    End Function
    ''' <summary>
    ''' Devuelve todas las rutas de directorio que existen dentro de las rutas accesibles especificadas.
    ''' </summary>
    ''' <param name="accessiblePaths">Rutas accesibles.</param>
    <Extension>
    Public Function AllDirectories(accessiblePaths As IEnumerable(Of AccessiblePath)) As IEnumerable(Of AccessiblePath)
        Return accessiblePaths.AllItems.Where(Function(path) Not path.IsFile)
    End Function
    ''' <summary>
    ''' Devuelve todas las rutas que existen dentro de las rutas accesibles especificadas.
    ''' </summary>
    ''' <param name="accessiblePaths">Rutas accesibles.</param>
    <Extension>
    Public Function AllItems(accessiblePaths As IEnumerable(Of AccessiblePath)) As IEnumerable(Of AccessiblePath)
        Return accessiblePaths.SelectMany(Function(p) p.AllItems)
    End Function
    ''' <summary>
    ''' Devuelve una colección con la ruta especificada o ninguna si no tuviera ninguna válida.
    ''' </summary>
    <Extension>
    Public Function AsList(accessiblePath As AccessiblePath) As IEnumerable(Of AccessiblePath)
        ' Only an entry with at least one child item is returned; a childless entry yields an
        ' empty collection.
        If accessiblePath IsNot Nothing AndAlso accessiblePath.Items IsNot Nothing AndAlso accessiblePath.Items.Count > 0 Then
            Return {accessiblePath}
        Else
            Return New AccessiblePath() {}
        End If
    End Function
End Module
