Imports System.Windows
Imports System.Windows.Media
Imports ValmeZo
Imports DralaZa
Imports Sydadex.Sql
Imports DorsaVel.Controls

Namespace Paneles
''' <summary>
''' Edits a host, user name and password for HostNetworkCredentials. The host text is kept in
''' StringHost, and Host parses it on every read. Saving and verifying both reject a host that is
''' not a well-formed absolute URI. Verification swaps the shared engine context for a fresh default
''' one that holds only these credentials. It then downloads the host on a background task, shows
''' the outcome, and restores the earlier context in Finally. The EvitarModificado properties drive
''' the verify button's image, text and enabled state.
''' </summary>
Public Class PanelNetworkCredential

    ''' <summary>
    ''' Loaded once and shared by every instance; it is put back after each verification.
    ''' </summary>
    Private Shared ReadOnly CheckImage As ImageSource = Recursos.BitmapImage("/Resources/img/32x32/check.png")

    Public Property StringHost As String

    <ModelProperty>
    Public Property Host As Uri
        Get
            ' Returns Nothing when StringHost is Nothing, and otherwise whatever TryToURI yields.
            ' Setting Nothing clears the text.
            Return StringHost?.TryToURI()
        End Get
        Set(ByVal value As Uri)
            StringHost = value?.ToString()
        End Set
    End Property
    <ModelProperty>
    Public Property Username As String
    <ModelProperty>
    Public Property Password As String

    Private Sub New(credentials As HostNetworkCredentials)
        MyBase.New(Common.Language.Literals.NetworkCredential)

        VerificationImage = CheckImage
        VerificationText = Common.Language.Literals.Verify

        ' Disabled while a check runs. Otherwise a second check started mid-run would capture the
        ' temporary context as "old" and restore that instead of the real one.
        CheckCredentialCommand = New Comando(Sub() VerifyAccount(), Function() Not IsVerifyingAccount)

        InitializeComponent()

        StartSize = New Size(Me.MinWidth, Me.MinHeight)
        IsHeightSizable = False
        AcceptIconVisible = False

        EstablecerViewModel(credentials, False)
    End Sub

    <EvitarModificado>
    Public Property VerificationImage As ImageSource
    <EvitarModificado>
    Public Property VerificationText As String
    <EvitarModificado>
    Public Property IsVerifyingAccount As Boolean
    Public Property CheckCredentialCommand As Comando

    Public Overrides Function GuardarCambios() As Boolean
        If Not Host.IsWellFormedAbsoluteUri() Then
            UserInteraction.Box(String.Format(Common.Language.Literals.UrlIncorrectFormatParameterBetweenQuotes, StringHost))
            Return False
        End If

        Return MyBase.GuardarCambios()
    End Function

    Public Shared Function Show(credentials As HostNetworkCredentials) As Boolean
        Return VentanaBase.MostrarVentana(New PanelNetworkCredential(credentials))
    End Function

    ''' <summary>
    ''' Async Sub, so callers cannot await it. Every failure is caught inside and shown to the user.
    ''' </summary>
    Public Async Sub VerifyAccount()
        If Not Host.IsWellFormedAbsoluteUri() Then
            UserInteraction.Box(String.Format(Common.Language.Literals.UrlIncorrectFormatParameterBetweenQuotes, StringHost))
            Return
        End If

        ' For the duration of the check, the global engine context is replaced by one holding only
        ' these credentials and the other settings of the current one (proxy, accounts...).
        ' Finally restores the previous context on success or failure.
        Dim old = Common.Config.Common.Environment

        Try
            IsVerifyingAccount = True
            VerificationImage = ImagenesAnimadas.LoadingAnimado
            VerificationText = Common.Language.Literals.Verifying

            ' A new default context is used rather than a copy of the current one. Only the
            ' credentials entered here are set on it.
            Dim temporal = EngineContext.Default()
            temporal.NetworkCredentials = {New HostNetworkCredentials With {
                                        .Host = Host,
                                        .Username = Username,
                                        .Password = Password
                                        }}
            Common.Config.Common.Environment = temporal

            ' Copied into a local because Host reparses StringHost on each read. The background
            ' task therefore uses the URI fixed at the start, even if the text is edited
            ' meanwhile.
            Dim url = Host
            Dim res As ExecutionResult = Nothing

            ' Download errors become an Error result inside the lambda instead of being thrown.
            ' The outer Catch then only sees failures outside the download.
            Await ViewModelClon.RunTask(Sub()
                                            Try
                                                url.DownloadString(0)
                                                res = New ExecutionResult(String.Format(Common.Language.Literals.ParameterHasBeenAccessedSuccessfully, url.ToString()), ExecutionResultType.Correct)
                                            Catch ex As Exception
                                                res = New ExecutionResult(ex.Message, ExecutionResultType.[Error])
                                            End Try
                                        End Sub)

            VerificationImage = CheckImage
            VerificationText = Common.Language.Literals.Verify

            IsVerifyingAccount = False
            ' Raised after IsVerifyingAccount is reset so bindings refresh the image, the text and
            ' the command's enabled state.
            ViewModelClon.NotifySomePropertiesMightHaveChanged()

            UserInteraction.Box(res)
        Catch ex As Exception
            ' Resets the same UI state as the success path before showing the exception.
            VerificationImage = CheckImage
            VerificationText = Common.Language.Literals.Verify

            IsVerifyingAccount = False
            ViewModelClon.NotifySomePropertiesMightHaveChanged()
            UserInteraction.Box(ex)
        Finally
            ' Runs on every path, including after the Await, so the shared context never stays on
            ' the temporary one.
            Common.Config.Common.Environment = old
        End Try
    End Sub
End Class
End Namespace
