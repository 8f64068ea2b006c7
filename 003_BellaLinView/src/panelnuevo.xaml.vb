' Starts a new dashboard from the catalog-selection window, using the AppViewModel stored by
' EstablecerDataContext, which must run before NewDashboardCommand is used.
Imports ValmeZo
Imports BellaLin.Models
Imports DorsaVel
Imports DorsaVel.Controls
Imports DorsaVel.Reports
Imports DorsaVel.Paneles

Partial Public Class PanelNuevo
    Inherits PanelArchivo

    Private _viewModel As AppViewModel

    Public Sub EstablecerDataContext(ByVal viewModel As AppViewModel)
        _viewModel = viewModel
        Me.DataContext = New Clon(Me)
    End Sub

#Region "Commands"
    Public Property NewDashboardCommand As New Comando(AddressOf NewDashboard)
#End Region

    Public Sub NewDashboard()
        With New PanelSeleccionCatalogo
            If VentanaBase.MostrarVentana(.Self) Then
                RaiseCerrarArchivo()
                ' A chosen cube must pass PanelCubeProperties.NewCube; otherwise the selected
                ' catalog definition is used. The panel has already closed, so a rejected cube
                ' opens nothing.
                If .Cube IsNot Nothing Then
                    If PanelCubeProperties.NewCube(.Cube) Then
                        _viewModel.OpenDashboard(New Dashboard(.Cube))
                    End If
                Else
                    _viewModel.OpenDashboard(New Dashboard(.CatalogDefinitionSeleccionado))
                End If
            End If
        End With
    End Sub
End Class
