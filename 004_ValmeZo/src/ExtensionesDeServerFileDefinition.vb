' Fills catalog and report definitions from a directory tree by reflection. Each subdirectory is
' built through the definition's constructor taking IDirectoryLocation and kept only if it ends up
' with items. Each matching file is built through the constructor taking IFileLocation. The
' concrete definition type must declare both public constructors, because GetConstructor returns
' Nothing otherwise and the Invoke call then fails.
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeServerFileDefinition
    <Extension>
    Public Sub BuildItems(catalogDefinition As ICatalogDefinition, dir As IDirectoryLocation)
        Dim constructors(1) As ConstructorInfo
        ' Constructors are looked up on the runtime type, so child items are instances of the same
        ' concrete class as the parent.
        constructors(0) = catalogDefinition.GetType().GetConstructor(New Type() {GetType(IDirectoryLocation)})
        constructors(1) = catalogDefinition.GetType().GetConstructor(New Type() {GetType(IFileLocation)})
        Dim items = New List(Of ICatalogDefinition)
        For Each subdirectory In dir.GetDirectories()
            Dim item = DirectCast(constructors(0).Invoke(New Object() {subdirectory}), ICatalogDefinition)
            ' Subdirectory definitions with no items are dropped. A folder holding no metadata
            ' files either directly or in kept subfolders therefore does not appear.
            If item.Items.EmptyIfNull().Count <> 0 Then
                items.Add(item)
            End If
        Next
        For Each file In dir.GetFilesTopDirectory(FileExtensions.metadata)
            ' Files come after directories in the resulting list.
            items.Add(DirectCast(constructors(1).Invoke(New Object() {file}), ICatalogDefinition))
        Next
        ' The previous Items list is replaced completely, not merged.
        catalogDefinition.Items = items
    End Sub

    <Extension>
    Public Sub BuildItems(reportDefinition As IReportDefinition, dir As IDirectoryLocation)
        Dim constructors(1) As ConstructorInfo
        constructors(0) = reportDefinition.GetType().GetConstructor(New Type() {GetType(IDirectoryLocation)})
        constructors(1) = reportDefinition.GetType().GetConstructor(New Type() {GetType(IFileLocation)})
        Dim items = New List(Of IReportDefinition)
        For Each subdirectory In dir.GetDirectories()
            Dim item = DirectCast(constructors(0).Invoke(New Object() {subdirectory}), IReportDefinition)
            If item.Items.EmptyIfNull().Count <> 0 Then
                items.Add(item)
            End If
        Next
        For Each file In dir.GetFilesTopDirectory(FileExtensions.rep)
            ' Each report file found directly in the directory becomes one item, and empty files
            ' are not filtered out.
            items.Add(DirectCast(constructors(1).Invoke(New Object() {file}), IReportDefinition))
        Next
        reportDefinition.Items = items
    End Sub
    <Extension>
    Public Function Localizator(def As IFileDefinition) As String
        ' Returns Nothing for a null definition or a definition without a location.
        If def Is Nothing Then
            Return Nothing
        End If
        Return def.Location?.Localizator
    End Function

End Module
