' Shows a GitHubToken in a window fixed at its minimum size, with no cancel button and an accept
' button that only closes. VerifyCommand shows whatever GitHubToken.Verify returns in a message
' box. Show returns the result of MostrarVentana.
Imports System.Windows
Imports ValmeZo
Imports DralaZa

Namespace Paneles
Public Class PanelGitHubToken
    Public ReadOnly Property GitHubToken As GitHubToken

    Public ReadOnly Property VerifyCommand As New Comando(AddressOf [Verify])

    Private Sub [Verify]()
        UserInteraction.Box(GitHubToken.Verify())
    End Sub

    Private Sub New(token As GitHubToken)
        MyBase.New(Common.Language.Literals.Credentials)
        InitializeComponent()

        GitHubToken = token
        ' Starts at the minimum size, and both resize flags are turned off below.
        StartSize = New Size(MinWidth, MinHeight)
        MostrarBtnCancelar = False
        BtnAceptarSoloCierra = True
        IsHeightSizable = False
        IsWidthSizable = False
        CerrarSinPreguntar = True

        DataContext = New Clon(Me)
    End Sub

    Public Shared Function Show(token As GitHubToken) As Boolean
        Return VentanaBase.MostrarVentana(New PanelGitHubToken(token))
    End Function
End Class
End Namespace
