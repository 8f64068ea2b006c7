''' <summary>Main window of a program of the suite; the program asks it whether a document is open.</summary>
Public Class MainWindowBase
    Inherits DevExpress.Xpf.Core.DXWindow

    Public Overridable ReadOnly Property IsAnyDocumentOpened As Boolean
        Get
            Return False
        End Get
    End Property
End Class
