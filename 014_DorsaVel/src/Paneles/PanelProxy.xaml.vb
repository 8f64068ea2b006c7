' Edits an INetworkProxy in a fixed-size window. The parameterless Show edits the proxy of the
' shared engine context and persists it on accept. The overload that takes a proxy does not touch
' the configuration.
Imports System.Windows
Imports ValmeZo
Imports DralaZa

Namespace Paneles
Public Class PanelProxy
    Public Property Proxy As INetworkProxy
    
    ''' <summary>
    ''' Establecer a True si el panel crea el contexto del motor si no existe y guarda los cambios al cerrar el panel
    ''' </summary>
    Private ReadOnly SaveOnClose As Boolean

    Private Sub New(proxy As INetworkProxy, saveOnClose As Boolean)
        MyBase.New(Common.Language.Literals.NetworkConfiguration)

        InitializeComponent()

        Me.SaveOnClose = saveOnClose
        Me.Proxy = proxy
        DataContext = New Clon(Me)
        StartSize = New Size(516, MinHeight)
        IsHeightSizable = False
        IsWidthSizable = False

        ' Flagged as modified from construction, regardless of any edit made.
        Modificado = True
    End Sub

    Public Shared Function Show() As Boolean
        ' If the shared Environment is Nothing, a Nothing proxy is passed and the context is
        ' created on save.
        Return [Show](Common.Config.Common.Environment?.Proxy, True)
    End Function
    Public Shared Function Show(proxy As INetworkProxy) As Boolean
        Return VentanaBase.MostrarVentana(New PanelProxy(proxy, False))
    End Function
    Private Shared Function [Show](proxy As INetworkProxy, ByVal saveOnClose As Boolean) As Boolean
        Return VentanaBase.MostrarVentana(New PanelProxy(proxy, saveOnClose))
    End Function

    Public Overrides Function GuardarCambios() As Boolean
        If SaveOnClose Then
            ' The context is created on demand, then given the proxy, and the whole configuration
            ' is saved.
            If Common.Config.Common.Environment Is Nothing Then Common.Config.Common.Environment = New EngineContext
            Common.Config.Common.Environment.Proxy = Proxy
            Common.Config.Common.Save()
        End If

        ' Returns True without calling the base GuardarCambios. When SaveOnClose is False, nothing
        ' is stored here.
        Return True
    End Function

End Class
End Namespace
