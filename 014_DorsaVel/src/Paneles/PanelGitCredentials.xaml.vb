' Dialog for Git user name and password: Show wraps a GitCredentials object as the view model and
' returns the window's Boolean result.
Imports System.Windows
Imports ValmeZo
Imports ValmeZo.Language

Namespace Paneles
Public Class PanelGitCredentials
    Inherits PanelBase
#Region "ModelProperties"
    <ModelProperty>
    Public Property Username As String
    <ModelProperty>
    Public Property Password As String
#End Region

    Private Sub New(credentials As GitCredentials)
        MyBase.New(Literals.Credentials)

        InitializeComponent()

        ' Fixed at the minimum size, with no cancel button; accept only closes, without a
        ' confirmation prompt.
        StartSize = New Size(Me.MinWidth, Me.MinHeight)
        MostrarBtnCancelar = False
        BtnAceptarSoloCierra = True
        IsHeightSizable = False
        IsWidthSizable = False
        CerrarSinPreguntar = True

        EstablecerViewModel(credentials, True)
    End Sub

    Public Shared Function Show(credentials As GitCredentials) As Boolean
        Return VentanaBase.MostrarVentana(New PanelGitCredentials(credentials))
    End Function

End Class
End Namespace
