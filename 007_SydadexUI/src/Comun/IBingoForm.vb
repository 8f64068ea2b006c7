Namespace Comun
''' <summary>
''' Interface común para formularios de detalle. En general cada BingoForm implementará su propio IBingoForm
''' </summary>
Public Interface IBingoForm
    ''' <summary>
    ''' In the forms shown here, Aceptar writes the panel's values back to the edited object and
    ''' returns True.
    ''' </summary>
    Function Aceptar() As Boolean
    Sub Cancelar()
End Interface
End Namespace
