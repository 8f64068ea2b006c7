' A plain bag of display settings for a text panel, with both scroll bars on and an empty size by
' default.
Imports System.Windows

Namespace Paneles
  Public Class PanelTextOptions
    Property Title As String = "Sydadex Analysis"
    Property IsReadOnly As Boolean
    Property IsEnabled As Boolean
    Property UseTextWrap As Boolean
    Property ShowHorizontalScrollBar As Boolean = True
    Property ShowVerticalScrollBar As Boolean = True
    Property Size As Size = Size.Empty

  End Class
End Namespace
