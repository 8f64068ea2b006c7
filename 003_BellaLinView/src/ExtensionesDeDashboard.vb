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
    ''' The commands that open and edit an item's documentation.
    ''' </summary>
    <Extension>
    Public Iterator Function DocumentationCommands(item As IDocumentable) As IEnumerable(Of Comando)
        Dim openCommand = ExtensionesDeDocumentable.CreateOpenDocumentationCommand(item)
        Yield openCommand
        Yield ExtensionesDeDocumentable.CreateEditDocumentationCommand(item, openCommand)
    End Function

End Module
