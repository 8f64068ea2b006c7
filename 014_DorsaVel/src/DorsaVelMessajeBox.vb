' A modal dialog window shows a Message and picks either a yes/no layout or a single OK button
' from the message type and its MostrarNo flag. It records the answer in Response. The shared Show
' and AskQuestion build the window, and its constructor sets the owner to the active window and
' binds the view to itself. On Loaded it sizes itself from the measured message element, centres
' on the owner or the screen work area, and logs any attached exception. The exception-details
' text panel opens from ShowExceptionDetailsCommand, or when the window closes with Control held
' down.
Imports System.Windows
Imports System.Windows.Controls
Imports ValmeZo
Imports DorsaVel.Paneles

Public Class DorsaVelMessajeBox
  Inherits Window

  Public ReadOnly Property SydadexMessage As Message

  Public ReadOnly Property IsCancellable As Boolean
    Get
      Return SydadexMessage.EsCancelable
    End Get
  End Property

  ''' <summary>
  ''' The yes/no layout is used only for Question or WarningQuestion messages that also set
  ''' MostrarNo; any other type falls back to the OK button.
  ''' </summary>
  Public ReadOnly Property IsYesNo As Boolean
    Get
      Return {MessageType.Question, MessageType.WarningQuestion}.Contains(SydadexMessage.MessageType) AndAlso SydadexMessage.MostrarNo
    End Get
  End Property

  Public ReadOnly Property ShowOkButton As Boolean
    Get
      Return Not IsYesNo
    End Get
  End Property

  ''' <summary>
  ''' The close button stays usable in OK mode; in yes/no mode it is usable only when the message is
  ''' cancellable.
  ''' </summary>
  Public ReadOnly Property IsCloseButtonEnabled As Boolean
    Get
      Return Not IsYesNo OrElse IsCancellable
    End Get
  End Property

  ''' <summary>
  ''' Only Close(result) sets this, so closing the window any other way leaves it at None.
  ''' </summary>
  Public ReadOnly Property Response As MessageBoxResult = MessageBoxResult.None

  ''' <summary>
  ''' Private, so instances come only from Show or AskQuestion.
  ''' </summary>
  Private Sub New(msg As Message)

    InitializeComponent()

    _SydadexMessage = msg

    FindOwner()

    ' Binding to itself lets the XAML reach the properties and commands declared in this class.
    DataContext = Me

  End Sub

  Public Sub FindOwner()
    Me.Owner = Application.Current.GetActiveWindow
  End Sub

  Private Sub OnLoaded() Handles Me.Loaded

    UpdateWindowCloseButtonState()

    Dim converter As New Converters.AddSomethingConverter()

    Dim messageWidth = message.DesiredSize.Width + message.Margin.Left + message.Margin.Right
    ' A fixed 60 is added to the message height and margins, so a 100-tall message with 10 top and
    ' 10 bottom margin gives a height of 180.
    Dim messageHeight = 60 + message.DesiredSize.Height + message.Margin.Top + message.Margin.Bottom

    Me.Width = messageWidth
    Me.Height = messageHeight

    Me.CenterInOwner()

    Dim ex = SydadexMessage.Excepcion

    If ex IsNot Nothing Then ex.LogException

  End Sub

  Private Sub UpdateWindowCloseButtonState()

    ' Looks for the DevExpress header control named PART_CloseButton; if the template has none,
    ' nothing changes.
    Dim closeButton = Me.VisualTreeDescendants(Of DevExpress.Xpf.Core.HeaderItemControl) _
                                  ?.FirstOrDefault(
                                        Function(btn)
                                          Return btn.Name = "PART_CloseButton"
                                        End Function)

    If closeButton IsNot Nothing Then
      closeButton.Visibility = Visibility.Visible
      closeButton.IsEnabled = IsCloseButtonEnabled
    End If

  End Sub

  Private Sub CenterInOwner()
    ' The position of a maximized or minimized owner is not used; in that case, and when there is
    ' no owner, the window centres in the work area.
    If Owner IsNot Nothing AndAlso Not {WindowState.Maximized, WindowState.Minimized}.Contains(Owner.WindowState) Then
      Dim topLeft = New Point(Owner.Left, Owner.Top)
      Me.CenterIn(New Rect(topLeft, New Size(Owner.ActualWidth, Owner.ActualHeight)))
    Else
      Me.CenterIn(SystemParameters.WorkArea)
    End If
  End Sub

  Private Sub CenterIn(area As Rect)

    ' With area Y 100, area height 800 and window height 200, Top is 100 + 300 = 400.
    Top = area.Y + (area.Height - Me.ActualHeight) / 2
    Left = area.X + (area.Width - Me.ActualWidth) / 2

  End Sub

  ''' <summary>
  ''' The command parameter is the MessageBoxResult, which is stored in Response before the window
  ''' closes.
  ''' </summary>
  Public ReadOnly Property CloseWindowCommand As New Comando(Sub(result) Close(result))
  Private Sub Close(result As MessageBoxResult)
    Me._Response = result
    MyBase.Close()
  End Sub

  Public ReadOnly Property CopyMessageTextCommand As New Comando(Sub() CopyMessageText())
  Private Sub CopyMessageText()
    SystemClipboard.Copy(SydadexMessage.Message)
  End Sub

  ''' <summary>
  ''' Enabled only when the message carries an exception.
  ''' </summary>
  Public ReadOnly Property ShowExceptionDetailsCommand As New Comando(AddressOf ShowExceptionDetails, Function() SydadexMessage.Excepcion IsNot Nothing)
  Private Sub ShowExceptionDetails()
    ' The dialog is closed before the text panel is shown.
    MyBase.Close()
    OpenExceptionDetailsWindow()
  End Sub

  Private Sub OpenExceptionDetailsWindow()

    PanelTexto.Show(Me.GetFullMessage, True)

  End Sub

  Private Function GetFullMessage() As String

    Return SydadexMessage.FullMessage

  End Function

  Protected Overrides Sub OnClosed(e As EventArgs)
    MyBase.OnClosed(e)
    ' Holding Control while the dialog closes also opens the details panel, using the same
    ' condition as ShowExceptionDetailsCommand.
    If Device.IsControlKeyDown Then
      If Me.ShowExceptionDetailsCommand.CanExecute(Nothing) Then
        Me.OpenExceptionDetailsWindow()
      End If
    End If
  End Sub

  Protected Overrides Sub OnSourceInitialized(ByVal e As System.EventArgs)
    MyBase.OnSourceInitialized(e)
    WindowHelper.RemoveIcon(Me)
  End Sub


  Public Shared Sub Show(msg As Message)

    Dim box = New DorsaVelMessajeBox(msg)
    box.ShowDialog()

  End Sub

  ''' <summary>
  ''' Returns Response after the modal loop ends; the result is None if the window closed without
  ''' CloseWindowCommand.
  ''' </summary>
  Public Shared Function AskQuestion(msg As Message) As MessageBoxResult

    Dim box = New DorsaVelMessajeBox(msg)
    box.ShowDialog()

    Return box.Response
  End Function
End Class
