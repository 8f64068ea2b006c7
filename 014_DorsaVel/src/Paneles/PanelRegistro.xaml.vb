' A registration form that collects user details against a newly generated licence key. It checks
' the required fields, uploads the licence, saves it, and reports success by comparing keys. The
' proxy label shows the current network proxy. It is refreshed after the proxy dialog is shown.
Imports ValmeZo
Imports ValmeZo.Language
Imports ValmeZo.Config
Imports System.Windows
Imports System.Windows.Controls
Imports System.ComponentModel

Namespace Paneles
  Public Class PanelRegistro
    <ModelProperty>
    Property Name As String

    <ModelProperty>
    Property Mail As String

    <ModelProperty>
    Property Company As String

    <ModelProperty>
    Property Country As String

    <ModelProperty>
    Property City As String

    Sub New()
      MyBase.New(Registration)
      InitializeComponent()
      ActualizarInfoProxy()
      ' A fresh key is generated each time the form is built, and the licence becomes the view
      ' model for the ModelProperty fields.
      Licence = New Common.Licence With {.LicenceKey = Random.GenerateLicenceKey}
      EstablecerViewModel(Licence, True)
      StartSize = New Size(MinWidth, MinHeight)
      IsHeightSizable = False
      IsWidthSizable = False
      AcceptIconVisible = False
      MostrarBtnCancelar = False
      CerrarSinPreguntar = True
      Modificado = False  'Así es obligatorio introducir licencia al darse de alta
    End Sub

    ReadOnly Licence As Common.Licence

    Public Overrides Function GuardarCambios() As Boolean
      If String.IsNullOrEmpty(Name) Then
        UserInteraction.Box(EnterYourName)
        Return False
      ElseIf String.IsNullOrEmpty(Mail) Then
        UserInteraction.Box(EnterAContactEmail)
        Return False
      ElseIf cboPais.SelectedIndex = 0 Then
        UserInteraction.Box(SelectYourCountry)
        Return False
      ElseIf String.IsNullOrEmpty(City) Then
        UserInteraction.Box(EnterYourCity)
        Return False
      Else
        Try
          Data.LicenceServer.Upload(Licence)
          Licence.SaveLicence()
          UserInteraction.Box(RegistrationCompletedSuccessfully)
        Catch ex As Exception
          UserInteraction.Box(ThereWasAProblemWhileRegisteringCheckInternetOrContactSydadex, ex)
        End Try
        ' Upload and save errors are shown and not rethrown. The result is True only when the
        ' configured licence now carries this form's key.
        Return LicenceConfiguration.Licence?.LicenceKey = Licence.LicenceKey
      End If
    End Function

    Overloads Shared Function Abrir() As Boolean
      VentanaBase.MostrarVentana(New PanelRegistro())
      ' Reports whether any licence is configured after the window closes, whatever the dialog
      ' returned.
      Return LicenceConfiguration.Licence IsNot Nothing
    End Function

    Property IntroducirLicenciaCommand As New Comando(Sub() Me.IntroducirLicencia())

    Private Sub IntroducirLicencia()
      ' Closes this form only when the licence panel returns something.
      If PanelLicencia.Abrir IsNot Nothing Then Close()
    End Sub

    ' Proxy handling
    Private Sub ActualizarInfoProxy()
      proxyState.Text = String.Format("({0})", NetworkProxy.CurrentProxyDescription())
    End Sub

    Private Sub AbrirProxy(sender As Object, e As Input.MouseButtonEventArgs)
      PanelProxy.Show()
      ActualizarInfoProxy()
    End Sub

  End Class
End Namespace
