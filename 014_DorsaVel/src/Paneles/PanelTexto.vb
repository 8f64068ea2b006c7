' Shows a block of text in a window that can be read-only or editable and wrapped or not. Its
' scroll bars are chosen by the options, and a command copies the text to the clipboard. The
' shared Show overloads build a PanelTextOptions and open the panel through VentanaBase. The
' Cancel button is hidden, and the window closes without asking.
Imports DorsaVel.Paneles
Imports Sydadex
Imports ValmeZo
Imports System.Windows
Imports ValmeZo.Language

Namespace Paneles
Partial Public Class PanelTexto
    Inherits PanelBase
    '#############################################################################
#Region "Constructores y factorías"

    Public Sub New(text As String, options As PanelTextOptions)
        MyBase.new(options.Title)

        InitializeComponent()

        Texto = text
        EsReadOnly = options.IsReadOnly
        UseTextWrap = options.UseTextWrap

        ' An empty Size in the options leaves the start size at whatever PanelBase sets.
        If Not options.Size.IsEmpty Then StartSize = options.Size
        ShowHorizontalScrollBar = options.ShowHorizontalScrollBar
        ShowVerticalScrollBar = options.ShowVerticalScrollBar

        Me.DataContext = New Clon(Me)
        AcceptIconVisible = False
        CerrarSinPreguntar = True
        MostrarBtnCancelar = False

    End Sub

#End Region
    '#############################################################################

#Region "Propiedades mostradas en el código XAML"

    Public Property Texto As String

    Public Property EsReadOnly As Boolean

    Public Property UseTextWrap As Boolean

    Public Property ShowHorizontalScrollBar As Boolean
    Public Property ShowVerticalScrollBar As Boolean

    Public Property CopiarCommand As Comando = New Comando(AddressOf Copiar)
    Private Sub Copiar()
        SystemClipboard.Copy(Texto, ValmeZo.Language.Literals.TheTextHasBeenCopiedToClipboard)
    End Sub

#End Region
    '#############################################################################

#Region "Funciones estáticas para mostrar el diálogo"

    Public Shared Sub Show(text As String, options As PanelTextOptions)
        ' The window's result is ignored, and no text is handed back to the caller.
        VentanaBase.MostrarVentana(New PanelTexto(text, options))
    End Sub

    ''' <summary>
    ''' With only the text given, the panel opens read-only by default.
    ''' </summary>
    Public Shared Sub Show(text As String, Optional isReadOnly As Boolean = True)
        Show(text, New PanelTextOptions With {.IsReadOnly = isReadOnly})
    End Sub

    ''' <summary>
    ''' The title comes first here. Show("a", "b") picks this overload over the (text, isReadOnly)
    ''' one because its second argument is a String, and the text always opens read-only.
    ''' </summary>
    Public Shared Sub Show(title As String, text As String)
        Show(text, New PanelTextOptions With {.Title = title, .IsReadOnly = True})
    End Sub

#End Region
    '#############################################################################
End Class
End Namespace
