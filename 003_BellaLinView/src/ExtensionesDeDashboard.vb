Imports System.Runtime.CompilerServices
Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel
Imports DorsaVel.Paneles
Imports DorsaVel.Reports

''' <summary>
''' What the program asks the user about a dashboard and the documentation of its parts.
''' </summary>
Public Module ExtensionesDeDashboard

    ''' <summary>
    ''' Lets the user choose another catalog for the dashboard, one with its Guid.
    ''' </summary>
    <Extension>
    Public Sub ChangeCatalog(dashboard As Dashboard)
        Dim panel As New PanelSeleccionCatalogo(dashboard.CatalogDefinition, dashboard.CatalogGuid)
        If VentanaBase.MostrarVentana(panel) AndAlso panel.CatalogDefinitionSeleccionado IsNot Nothing Then
            dashboard.CatalogLocation = CType(panel.CatalogDefinitionSeleccionado.Location, IFileLocation)
        End If
    End Sub

    ''' <summary>
    ''' Shows the item's documentation, as its open command does.
    ''' </summary>
    <Extension>
    Public Sub OpenDocumentation(item As IDocumentable)
        ExtensionesDeDocumentable.CreateOpenDocumentationCommand(item).Execute(Nothing)
    End Sub

    ''' <summary>
    ''' Lets the user write the item's documentation, as its edit command does.
    ''' </summary>
    <Extension>
    Public Sub EditDocumentation(item As IDocumentable)
        ExtensionesDeDocumentable.CreateEditDocumentationCommand(item, Nothing).Execute(Nothing)
    End Sub

    ''' <summary>
    ''' The value of an aggregate expression over the table's rows, as T.
    ''' </summary>
    <Extension>
    Public Function Compute(Of T)(table As DataTable, expression As String) As T
        Return CType(table.Compute(expression, Nothing), T)
    End Function

    ''' <summary>
    ''' The commands that open and edit an item's documentation.
    ''' </summary>
    <Extension>
    Public Iterator Function DocumentationCommands(item As IDocumentable) As IEnumerable(Of Comando)
        Dim openCommand = ExtensionesDeDocumentable.CreateOpenDocumentationCommand(item)
        Yield openCommand
        Yield ExtensionesDeDocumentable.CreateEditDocumentationCommand(item, openCommand)
    End Function

End Module
