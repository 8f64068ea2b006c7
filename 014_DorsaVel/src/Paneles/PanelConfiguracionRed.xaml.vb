' A fixed-size dialog for network proxy settings. The constructor copies Common.Proxy into Proxy,
' binds the panel through a Clon of itself and marks it as modified. Saving writes Proxy back to
' Common and then calls Common.Save.
Option Strict On
Option Explicit On

Imports ValmeZo
Imports ValmeZo.Config
Imports ValmeZo.Language
Imports ValmeZo.Literals

Namespace Paneles

    Public Class PanelConfiguracionRed
        Inherits PanelBase

        Property Proxy As INetworkProxy

        ''' <summary>
        ''' Private, so the panel is only created through Show.
        ''' </summary>
        Private Sub New()

            MyBase.New(Literals.NetworkConfiguration)

            InitializeComponent()

            Proxy = Common.Proxy

            Me.DataContext = New Clon(Me)

            StartSize = New Size(516, MinHeight)

            IsHeightSizable = False
            IsWidthSizable = False

            Modificado = True

        End Sub

        Shared Function Show() As Boolean
            Return VentanaBase.MostrarVentana(New PanelConfiguracionRed)
        End Function

        Public Overrides Function GuardarCambios() As Boolean

            Common.Proxy = Proxy
            Common.Save()

            Return True

        End Function

    End Class

End Namespace
