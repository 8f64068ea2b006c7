' Fixed-size technical support dialog with only an accept button, closing without a prompt; link
' navigation is handed to the Uri's Start.
Imports System.Windows
Imports ValmeZo
Imports ValmeZo.Language
Imports System.Windows.Navigation

Namespace Paneles
Public Class PanelSupport
    Inherits PanelBase

    Private Sub New()
        MyBase.New(Literals.TechnicalSupport)

        InitializeComponent()

        StartSize = New Size(Me.MinWidth, Me.MinHeight)
        IsHeightSizable = False
        IsWidthSizable = False

        Me.DataContext = New Clon(Me)
        MostrarBtnCancelar = False
        AcceptIconVisible = False
        CerrarSinPreguntar = True
    End Sub

    Public Shared Sub Show()
        VentanaBase.MostrarVentana(New PanelSupport)
    End Sub

    ''' <summary>
    ''' Passes the requested Uri to Start instead of navigating inside the panel.
    ''' </summary>
    Private Sub Hyperlink_RequestNavigate(sender As Object, e As RequestNavigateEventArgs)
        e.Uri.Start()
    End Sub

End Class
End Namespace
