' License-key panel. After construction, every edit of the key box checks the key's format. If the
' format passes, the panel asks the licence server for the licence and saves it when one is found.
' The outcome is stored in EstadoValidacion, whose setter clears and refills the organisation,
' contact and e-mail boxes and colours the status label. Callers reach the private constructor
' through Create or Abrir; Abrir shows the panel in a window and then returns whatever licence the
' configuration holds.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media

Namespace Paneles
    Public Class PanelLicencia
        ''' <summary>
        ''' Validado means the server returned a licence; NoValidado means a bad format or no
        ''' licence found; Desconocido means the server call threw.
        ''' </summary>
        Private Enum TipoEstadoValidacion
            Validado
            NoValidado
            Desconocido
        End Enum

        Private Property EstadoValidacion As TipoEstadoValidacion
            Get
                Return Me._EstadoValidacion
            End Get
            Set(value As TipoEstadoValidacion)
                Me._EstadoValidacion = value
                Me.txtOrganizacion.Text = String.Empty
                Me.txtContacto.Text = String.Empty
                Me.txtEmail.Text = String.Empty
                Me.labelInfo.Content = String.Empty

                Modificado = False

                Select Case value
                    Case TipoEstadoValidacion.Validado
                        Me.labelInfo.Content = Common.Language.Literals.ValidProductKey
                        Me.labelInfo.Foreground = Brushes.Green
                        Me.txtOrganizacion.Text = Me.Licencia.Company
                        Me.txtContacto.Text = Me.Licencia.Name
                        Me.txtEmail.Text = Me.Licencia.Mail
                        Me.labelInfo.IsEnabled = True
                        Modificado = True
                    Case TipoEstadoValidacion.NoValidado
                        Me.labelInfo.Content = Common.Language.Literals.EnterTheLicenseNumber
                        Me.labelInfo.Foreground = Brushes.Red
                    Case TipoEstadoValidacion.Desconocido
                        Me.labelInfo.Content = Common.Language.Literals.ItWasNotPossibleToValidateProductKey
                        Me.labelInfo.Foreground = Brushes.Orange
                End Select
            End Set
        End Property

        Private _EstadoValidacion As TipoEstadoValidacion
        Private Creado As Boolean = False
        Private Licencia As Common.Licence

        ''' <summary>
        ''' Creado turns True only after the initial state is set. As a result, TextChanged ignores
        ''' InitializeComponent but does validate the stored key copied into the box below.
        ''' </summary>
        Private Sub New()
            MyBase.New(Common.Language.Literals.ProductKey)
            InitializeComponent()
            Me.EstadoValidacion = TipoEstadoValidacion.NoValidado
            Me.Creado = True

            If Common.LicenceConfiguration.Licence IsNot Nothing Then
                Me.txtLicencia.Text = Common.LicenceConfiguration.Licence.LicenceKey
            End If

            Me.txtLicencia.Focus()
            Me.ActualizarInfoProxy()

            Me.StartSize = New Size(600, 550)

            Me.IsHeightSizable = False
            Me.IsWidthSizable = False
            Me.AcceptIconVisible = False
            Me.MostrarBtnCancelar = False
            ' Runs last, so the panel opens unmodified even when the stored key was validated
            ' above.
            Me.Modificado = False
        End Sub

        Public Shared Function Create() As PanelLicencia
            Return New PanelLicencia
        End Function

        ''' <summary>
        ''' Returns Common.LicenceConfiguration.Licence as it stands once MostrarVentana returns,
        ''' whether or not a key was validated.
        ''' </summary>
        Friend Shared Function Abrir() As Common.Licence
            VentanaBase.MostrarVentana(Create)
            Return Common.LicenceConfiguration.Licence
        End Function

        ''' <summary>
        ''' A key failing IsValidKeyFormat goes straight to NoValidado without contacting the
        ''' server. Otherwise the wait cursor is set before the server call and the arrow is
        ''' restored after both the success and failure paths.
        ''' </summary>
        Private Sub ValidarClave()
            If Common.Licence.IsValidKeyFormat(Me.txtLicencia.Text) Then
                Me.txtOrganizacion.Text = String.Empty
                Me.txtContacto.Text = String.Empty
                Me.txtEmail.Text = String.Empty
                Me.labelInfo.Content = Common.Language.Literals.ValidatingProductKeyElipsis
                Me.labelInfo.Foreground = Brushes.Green
                Me.InvalidateVisual()
                Cursor = Cursors.Wait
                Try
                    Dim licence As Common.ILicenceInformation = DralaZa.LicenceServer.GetLicenceInformation(Me.txtLicencia.Text)
                    If licence IsNot Nothing Then
                        ' The result is cast to Common.Licence and saved before the state change,
                        ' because the Validado setter reads its Company, Name and Mail.
                        Me.Licencia = DirectCast(licence, Common.Licence)
                        Me.Licencia.SaveLicence()
                        Me.EstadoValidacion = TipoEstadoValidacion.Validado
                    Else
                        Me.EstadoValidacion = TipoEstadoValidacion.NoValidado
                    End If
                Catch ex As Exception
                    Me.EstadoValidacion = TipoEstadoValidacion.Desconocido
                    MsgBox(Common.Language.Literals.CouldNotValidateLicenseNumberMayBeProblemsWithInternetConnectionOrServerMeyNotBeOperationalAtThisTimeTryItAgainLater, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Common.Language.Literals.ValidateLicenseNumber)
                    ' Checked after the first box closes: holding Control then shows the exception
                    ' message and stack trace in a second box.
                    If Common.Device.IsControlKeyDown Then
                        Dim sb As New System.Text.StringBuilder
                        sb.AppendLine(ex.Message)
                        sb.AppendLine()
                        sb.AppendLine(ex.StackTrace)
                        MsgBox(sb.ToString, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Common.Language.Literals.ErrorMessage)
                    End If
                End Try
                Cursor = Cursors.Arrow
            Else
                Me.EstadoValidacion = TipoEstadoValidacion.NoValidado
            End If
        End Sub

        Private Sub txtLicencia_TextChanged_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLicencia.KeyDown
            ' Enter retries only after a failed server call; in other states text edits already
            ' trigger validation.
            If e.Key = Key.Enter And Me.EstadoValidacion = TipoEstadoValidacion.Desconocido Then
                ValidarClave()
            End If
        End Sub

        Private Sub txtLicencia_TextChanged(sender As Object, e As EventArgs) Handles txtLicencia.TextChanged
            If Me.Creado Then
                ValidarClave()
            End If
        End Sub

        Private Sub ActualizarInfoProxy()
            proxyState.Text = String.Format("({0})", Common.NetworkProxy.CurrentProxyDescription())
        End Sub

        ''' <summary>
        ''' The clicked TextBlock's own text is passed to ProcessStart as the target to open.
        ''' </summary>
        Private Sub AbrirPaginaDescarga(sender As Object, e As MouseButtonEventArgs)
            Common.ExtensionesDeFileInfo.ProcessStart(DirectCast(sender, TextBlock).Text)
        End Sub

        Private Sub AbrirProxy(sender As Object, e As MouseButtonEventArgs)
            PanelProxy.Show()
            ' Refreshed after PanelProxy.Show returns, so the label shows the proxy description as
            ' it stands then.
            ActualizarInfoProxy()
        End Sub

        Public Overrides Sub OnClose()
            ' Closing without a configured licence only shows a warning; the close itself is not
            ' stopped here.
            If Common.LicenceConfiguration.Licence Is Nothing Then
                Common.UserInteraction.BoxWarning(Common.Language.Literals.YouNeedLinceseNumberToUseSydadexSolutionCanGetOneFromDemoSydadex)
            End If
        End Sub
    End Class
End Namespace
