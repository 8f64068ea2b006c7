' Handles the top-level report collection: creating reports and folders, and pasting a copied
' report. The shared AsistenteInforme is the creation path for both this class and
' UIInforme.NuevoInforme. It either completes a new report and announces it to the application's
' UI, or deletes it.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Aplicaciones
<AttMetaClase(TiposBase.Informes)>
Friend Class UIInformes
   Inherits UIBase
   Public Function Informes() As Informes
      Return Base
   End Function
   Public Sub New(ByVal miBase As Informes)
      MyBase.New(miBase)
   End Sub

   <Accion("Nuevo informe", 1)> Public Sub NuevoInforme()
      AsistenteInforme(Informes.NuevoInforme)
   End Sub
   <Accion("Nueva carpeta", 2)> Public Sub NuevaCarpetaInformes()
      PreguntaNombreNuevaCarpeta(Informes.NuevaCarpeta)
   End Sub

   <Accion("Pegar informe", 3)> Public Sub PegarInforme()
      Dim c As ClaseBase = ElementoEnPortapapeles()
      If c IsNot Nothing AndAlso TypeOf c Is Informe Then
         Informes.Pegar(c)
      Else
         Box.MensajeExclamativo("No existe ningún informe copiado en el portapapeles")
      End If
   End Sub

   ''' <summary>
   ''' The full wizard opens when the application asks for a data source, has no catalog, or Ctrl is
   ''' held. For example, holding Ctrl forces the wizard even when a catalog exists. Otherwise, only
   ''' a name is asked for and the application's catalog is assigned. The report is deleted if the
   ''' wizard leaves no catalog or the name is empty. Otherwise UIAplicacion.NuevoInformeCreado is
   ''' told about it.
   ''' </summary>
   Friend Shared Sub AsistenteInforme(ByVal i As Informe)
      If i.Aplicacion.PreguntarOrigenDatos Or i.Aplicacion.Catalogo Is Nothing Or My.Computer.Keyboard.CtrlKeyDown Then
         Using ac As New ucAsistenteNuevoInforme(i)

            UIHelpers.AbrirFormulario(ac)
         End Using
         If i.Catalogo Is Nothing Then
            i.EliminaElemento()
         Else
            CType(i.AplicacionEfectiva.UI, UIAplicacion).NuevoInformeCreado(i)
         End If
      Else
         Dim nombre As String = Box.InputBox("Escriba el nombre del nuevo informe:", i.Nombre)
         If nombre = String.Empty Then
            i.EliminaElemento()
         Else
            i.Catalogo = i.Aplicacion.Catalogo
            i.Nombre = nombre
            CType(i.AplicacionEfectiva.UI, UIAplicacion).NuevoInformeCreado(i)
         End If
      End If
   End Sub
End Class
End Namespace
