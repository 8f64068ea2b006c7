Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Namespace Aplicaciones
''' <summary>
''' Both actions require SoloPropietario. Unlike reports, deletion asks for no confirmation.
''' </summary>
<AttMetaClase(TiposBase.Permiso)>
Friend Class UIPermiso
   Inherits UIBase
   ''' <summary>
   ''' Returns the wrapped base object as a Permiso, so callers get its typed members.
   ''' </summary>
   Public Function Permiso() As Permiso
      Return Base
   End Function
   Public Sub New(ByVal miBase As Permiso)
      MyBase.New(miBase)
   End Sub
   ''' <summary>
   ''' Creates a new FrmPermiso on each call, bound to the wrapped Permiso.
   ''' </summary>
   Public Overrides Function FormPropiedades() As UserControl
      Return New Repositorio.FrmPermiso(Permiso)
   End Function
   <Accion("Propiedades", 1), SoloPropietario()> Public Sub AbrirPropiedades()
      AbrePropiedades()
   End Sub
   ''' <summary>
   ''' Deletion is handed straight to the wrapped object's own EliminaElemento, with no checks added
   ''' at this level.
   ''' </summary>
   <Accion("Eliminar", 2), SoloPropietario()> Public Sub EliminaElemento()
      Base.EliminaElemento()
   End Sub
End Class
End Namespace
