' Gives a permission list its creation actions. PostConstructor decides which ones show: under an
' Aplicacion, only concession and restriction; elsewhere, only the generic new permission. Each
' action creates the permission first and deletes it again when no user ends up assigned.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Namespace Aplicaciones
<AttMetaClase(TiposBase.Permisos)>
Friend Class UIPermisos
   Inherits UIBase
   Public Function Permisos() As Permisos
      Return Base
   End Function
   Public Sub New(ByVal miBase As Permisos)
      MyBase.New(miBase)
   End Sub

   Public Overrides Sub PostConstructor()
      If Permisos().Padre.Tipo = TiposBase.Aplicacion Then
         AutoAcciones.OcultarAccion(AddressOf NuevoPermiso)
      Else
         AutoAcciones.OcultarAccion(AddressOf NuevaConcesion)
         AutoAcciones.OcultarAccion(AddressOf NuevaRestriccion)
      End If
   End Sub

   <Accion("Nuevo permiso", 1), SoloPropietario()> Public Sub NuevoPermiso()
      Dim p As Permiso = Permisos.NuevoPermiso
      ' The permission is kept only when its properties dialog is accepted and a user is set.
      If Not p.UI.AbrirPropiedades() Or p.Usuario Is Nothing Then
         p.EliminaElemento()
      End If
   End Sub
   ''' <summary>
   ''' A concession gets the ControlTotal profile, and its icon is updated to match. Cancelling the
   ''' user selection leaves Usuario as Nothing, so the permission is deleted.
   ''' </summary>
   <Accion("Nueva concesión", 2), SoloPropietario()> Public Sub NuevaConcesion()
      Dim p As Permiso = Permisos.NuevoPermiso
      p.PerfilPredeterminado = PerfilesPredeterminados.ControlTotal
      p.ActualizarIcono()
      Dim s As New Seleccionador(TiposBase.Usuario)
      s.FijarTitulos("Usuarios", "Seleccione un usuario de la siguiente lista")
      If s.Seleccionar(p.Repo.Usuarios, Nothing) Then p.Usuario = s.ElementoSeleccionado
      If p.Usuario Is Nothing Then
         p.EliminaElemento()
      End If
   End Sub
   ''' <summary>
   ''' Same flow as NuevaConcesion, but with the Oculto profile.
   ''' </summary>
   <Accion("Nueva restricción", 3), SoloPropietario()> Public Sub NuevaRestriccion()
      Dim p As Permiso = Permisos.NuevoPermiso
      p.PerfilPredeterminado = PerfilesPredeterminados.Oculto
      p.ActualizarIcono()
      Dim s As New Seleccionador(TiposBase.Usuario)
      s.FijarTitulos("Usuarios", "Seleccione un usuario de la siguiente lista")
      If s.Seleccionar(p.Repo.Usuarios, Nothing) Then p.Usuario = s.ElementoSeleccionado
      If p.Usuario Is Nothing Then
         p.EliminaElemento()
      End If
   End Sub
End Class
End Namespace
