Imports System.Windows.Controls

''' <summary>
''' A panel of the File (Archivo) menu of the main window. It asks the menu to close once it has
''' created or opened a document.
''' </summary>
Public Class PanelArchivo
    Inherits UserControl

    Public Event CerrarArchivo As EventHandler

    Friend Sub RaiseCerrarArchivo()
        RaiseEvent CerrarArchivo(Me, EventArgs.Empty)
    End Sub

    Private TokenSource As Threading.CancellationTokenSource

    ''' <summary>
    ''' Cancels the panel's open in progress, if any, and gives the token of a new one.
    ''' </summary>
    Protected Shared Function CancelarYNuevoToken(panel As PanelArchivo) As Threading.CancellationToken
        panel.TokenSource?.Cancel()
        panel.TokenSource = New Threading.CancellationTokenSource
        Return panel.TokenSource.Token
    End Function

End Class
