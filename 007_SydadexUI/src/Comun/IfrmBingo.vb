Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Repositorio


Namespace Comun
''' <summary>
''' Interface común para la clase frmBingomdi encargada de presentar los datos mediante mas de 1 formulario a la vez.
''' </summary>
Public Interface IFrmBingo
    ''' <summary>
    ''' Two overloads: one takes a Repo directly, the other takes a name plus the EsArchivo flag.
    ''' </summary>
    Sub AbrirSolucion(r As Repo)
    Sub AbrirSolucion(nombre As String, EsArchivo As Boolean)
    Sub AbrirBienvenida()
    Function Cerrarable() As Boolean
    Sub Cerrar()
    Function Repo() As Repo
    Function VisionCatalogo() As EditorCatalogos.ucCatalogo
    Function VisionInformes() As EditorAplicaciones.ucAplicacion
End Interface
End Namespace
