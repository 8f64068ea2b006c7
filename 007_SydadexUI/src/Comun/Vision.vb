Imports Sydadex.BI.Core
Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Repositorio


Namespace Comun
''' <summary>
''' Interface generica. Cualquier elemento para el cual se requiera mostrarlo en una seccion de informacion lateral o en un arbol 
''' de selección debe implementar esta interfaz.
''' </summary>
Interface Vision
    Sub KeyUp(e As System.Windows.Forms.Keys)
    ''' <summary>
    ''' Both events carry SydadexEmptyEventArgs, so listeners get no data and must call Titulo or
    ''' Servidor again to read the new value.
    ''' </summary>
    Event TituloCambiado As EventHandler(Of SydadexEmptyEventArgs)
    Event ServidorCambiado As EventHandler(Of SydadexEmptyEventArgs)
    Function Servidor() As Servidor
    Function TituloLateral() As String
    Function Titulo() As String
    Function IconoLateral() As System.Drawing.Image
    Function Icono() As System.Drawing.Image
    Function PaletaColores() As TipoPaletasColores
    Function Items() As IEnumerable(Of AutoAccion)
    Function PanelLateral() As System.Windows.Forms.Control
End Interface

End Namespace
