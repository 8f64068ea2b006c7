Imports BellaLin.Models
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Controls
Imports DorsaVel.Paneles

Public Class PanelReportProperties
    Inherits PanelBase

#Region "Declaraciones"
    ''' <summary>
    ''' Read by GuardarCambios as the only check made before the base save runs.
    ''' </summary>
    <ModelProperty>
    Property Name As String
#End Region


    Sub New(panelReport As Report)
        MyBase.New(Common.Language.Literals.ReportProperties)
        InitializeComponent()
        IsHeightSizable = False
        AcceptIconVisible = False
        CerrarSinPreguntar = True
        EstablecerViewModel(panelReport, False)
        Modificado = True
    End Sub

    ''' <summary>
    ''' Builds a new panel around the given report, passes it to VentanaBase.MostrarVentana and
    ''' returns that call's Boolean to the caller unchanged.
    ''' </summary>
    Public Shared Function Show(report As Report) As Boolean
        Dim p As New PanelReportProperties(report)
        Return VentanaBase.MostrarVentana(p)
    End Function

    Public Overrides Function GuardarCambios() As Boolean

        ' A blank or whitespace-only name stops the save here. Returning False keeps the dialog
        ' open, and the base save never runs.
        If Name.IsNullOrEmptyOrSpaces Then
            UserInteraction.Box(Common.Language.Literals.YouMustChooseTheNameOfTheReport)
            Return False
        End If

        ' Reached only when Name has at least one non-space character, so the base class decides
        ' the final result.
        Return MyBase.GuardarCambios()
    End Function
End Class
