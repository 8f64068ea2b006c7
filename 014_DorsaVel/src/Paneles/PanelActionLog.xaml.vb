' Shows the log of one EngineAction in a window that is opened only through the shared Show
' method. Commands bound to the view act on that action in three ways. One shows the full stack
' traces of its exceptions as text. One writes its log messages to an RTF file the user picks. One
' opens an HTML rendering of the log from a temporary file.
Imports ValmeZo
Imports DralaZa
Imports Sydadex.Sql
Imports System.Windows

Namespace Paneles
Public Class PanelActionLog
    Property SelectedView As PanelActionLogViews
    Property Action As EngineAction

    Private Sub New(action As EngineAction)
        MyBase.New(Common.Language.Literals.Log)

        InitializeComponent()

        Me.Action = action
        StartSize = New Size(900, 500)

        DataContext = New Clon(Me)
        AcceptIconVisible = False
        CerrarSinPreguntar = True
    End Sub

    ''' <summary>
    ''' Enabled only when Action is set and AllExceptions returns at least one item, so ShowError
    ''' never runs against an empty list or a Nothing action.
    ''' </summary>
    Public ReadOnly Property ShowErrorCommand As New Comando(AddressOf ShowError, Function() Action IsNot Nothing AndAlso Action.AllExceptions().Count > 0)
    Public ReadOnly Property SaveCommand As New Comando(AddressOf [Save])
    Private Sub [Save]()
        Dim file As IO.FileInfo
        Dim so As New SaveFileDialogOptions With {
            .DefaultFileName = Action.ToString(),
            .Extensions = {FileExtensions.Rtf}
        }
        file = SaveFileDialog.SelectFile(so)

        ' When SelectFile returns Nothing, no file is written.
        If file IsNot Nothing Then file.WriteText(Action.AllLogMessages().SydadexSerialize())
    End Sub

    Private Sub ShowError()
        ' Joining with three line breaks leaves two blank lines between consecutive stack traces.
        PanelTexto.Show(String.Join(vbNewLine + vbNewLine + vbNewLine, Action.AllExceptions().Select(Function(ex As Exception) ex.FullStackTrace())), True)
    End Sub

    Public ReadOnly Property ViewHtmlCommand As New Comando(AddressOf [ViewHtml])
    Private Sub [ViewHtml]()
        Dim xdoc = Action.HtmlLogForAttachment()
        Dim file = Common.TempDirectory.GetTempFile(FileExtensions.Html)

        ' The document must be saved before Start, or the opened file would not yet hold the log.
        xdoc.Save(file)
        file.Start()
    End Sub

    Public Shared Sub Show(action As EngineAction)
        VentanaBase.MostrarVentana(New PanelActionLog(action))
    End Sub
End Class
End Namespace
