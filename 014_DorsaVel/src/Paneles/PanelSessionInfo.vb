' Shows the session log from SessionInformation as one block of text and can clear it; LoadItems
' rebuilds AllItemsText on construction and again after ClearLogs.
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Namespace Paneles
    Public Class PanelSessionInfo
        Inherits PanelBase

#Region "Inicializar"
        Private Sub New()
            MyBase.New(Literals.SessionInformation)
            InitializeComponent()
            LoadItems()
            StartSize = New System.Windows.Size(600, 576)
            DataContext = New Clon(Me)
            AcceptIconVisible = False
            MostrarBtnCancelar = False
            CerrarSinPreguntar = True
        End Sub

        Public Sub LoadItems()
            ' Lines from a thread other than the first item's get an asterisk after the start time
            ' instead of a space. Each level indents by four spaces, so level 2 adds eight. Only
            ' finished items get their duration in milliseconds, formatted with thousands
            ' separators through N0.
            Dim threadId = SessionInformation.AllItems.First.ThreadId
            AllItemsText = SessionInformation.AllItems.Select(Function(item) As String
                                                                  Return item.StartTime.ToIsoFormatWithMilliseconds &
                                                                          IIf(item.ThreadId = threadId, " ", "*") & vbTab &
                                                                          New String(" "c, item.Level * 4) & item.Description & " " &
                                                                          IIf(item.EndTime.HasValue, String.Format(Literals.ParenthesesParameterMs, item.Duration.TotalMilliseconds.ToString("N0")), String.Empty)
                                                              End Function).JoinLines
        End Sub
#End Region

#Region "DataContext"
        Public Property SelectedView As PanelSessionInfoViews

        Public Property AllItemsText As String

        Public ReadOnly Property ClearLogsCommand As New Comando(
        AddressOf ClearLogs)
        ''' <summary>
        ''' Reloads right after clearing so the text shown matches the emptied log.
        ''' </summary>
        Private Sub ClearLogs()
            SessionInformation.Clear()
            LoadItems()
        End Sub
#End Region

        Public Shared Sub Show()
            VentanaBase.MostrarVentana(New PanelSessionInfo())
        End Sub


    End Class


End Namespace
