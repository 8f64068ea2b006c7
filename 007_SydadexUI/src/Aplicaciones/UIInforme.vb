' Gives a report or report folder its actions and properties form. PostConstructor sets icons and
' hides the folder-only actions (new folder, new report, paste) when the element is a plain
' report. Test checks that this visibility rule holds. FormPropiedades picks the editor for each
' case. UIPanel calls RaisePanelesCambiados after it inserts or deletes panels, so that listeners
' on PanelesCambiados can lay the report out again.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Aplicaciones
<AttMetaClase(TiposBase.Informe)>
Friend Class UIInforme
   Inherits UIBase
   ''' <summary>
   ''' Typed access to Base as a report, used by every member below.
   ''' </summary>
   Public Function Informe() As Informe
      Return Base
   End Function
   Public Sub New(ByVal miBase As Informe)
      MyBase.New(miBase)
   End Sub

   ''' <summary>A panel of the report was inserted or deleted: the report's view lays its panels out again.</summary>
   Public Event PanelesCambiados As EventHandler
   ''' <summary>
   ''' Public because a VB event can only be raised inside its declaring class, and UIPanel has to
   ''' signal panel changes from outside it.
   ''' </summary>
   Public Sub RaisePanelesCambiados()
      RaiseEvent PanelesCambiados(Me, EventArgs.Empty)
   End Sub
   ''' <summary>
   ''' Each of the three checks hides one folder-only action on a plain report. Test expects
   ''' NuevoInforme to be missing from AutoAcciones.Items in that case.
   ''' </summary>
   Public Overrides Sub PostConstructor()
      AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, Repo.IcoPropiedades16)
      AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, Repo.IcoEliminar16)
      If Informe.EsCarpeta = False Then
         AutoAcciones.OcultarAccion(AddressOf NuevaCarpetaInformes)
      End If
      If Informe.EsCarpeta = False Then
         AutoAcciones.OcultarAccion(AddressOf NuevoInforme)
      End If
      If Informe.EsCarpeta = False Then
         AutoAcciones.OcultarAccion(AddressOf PegarInforme)
      End If
   End Sub

   ''' <summary>
   ''' A plain report gets FrmInforme. A folder gets ucTabInforme when the repository has
   ''' OcultarGestionUsuarios set, and FrmCarpetaInforme otherwise.
   ''' </summary>
   Public Overrides Function FormPropiedades() As UserControl
      If Informe.EsCarpeta = False Then
         Return New FrmInforme(Informe)
      ElseIf Informe.Repo.OcultarGestionUsuarios Then
         Return New ucTabInforme(Informe)
      Else
         Return New FrmCarpetaInforme(Informe)
      End If

   End Function

   <Accion("Propiedades", 1)> Public Sub AbrirPropiedades()
      AbrePropiedades()
   End Sub
   <Accion("Eliminar", 4)> Public Sub EliminaElemento()
      ' The element is deleted only if the user confirms.
      If Comun.Box.Question(String.Format("¿Desea eliminar el informe ''{0}''?", Informe.Nombre)) Then
         Base.EliminaElemento()
      End If
   End Sub

   <Accion("Nueva carpeta", 2)> Public Sub NuevaCarpetaInformes()
      PreguntaNombreNuevaCarpeta(Informe.NuevaCarpeta)
   End Sub

   <Accion("Nuevo informe", 3)> Public Sub NuevoInforme()
      UIInformes.AsistenteInforme(Informe.NuevoInforme())
   End Sub

   ''' <summary>
   ''' The checks run in order. When SePuedeGuardar is False, a message is shown and nothing is
   ''' saved. A frozen plain report needs confirmation. Otherwise, an element with frozen subreports
   ''' needs confirmation. In any other case the save goes ahead directly, through the repository's
   ''' UIRepo, including frozen elements.
   ''' </summary>
   <Accion("Guardar informe", 4), SoloServidor()> Public Sub GuardarInforme()
      Dim mayguardar As Boolean = True
      If Informe.SePuedeGuardar = False Then
         Box.MensajeExclamativo("Antes de guardar este informe, debe guardar la carpeta de informes que lo contiene.")
         mayguardar = False
      ElseIf Informe.EsCarpeta = False And Informe.EstaCongelado Then
         mayguardar = Box.Question("Este informe está congelado. ¿Está seguro que desea guardar los cambios?")
      ElseIf Informe.TieneSubInformesCongelados Then
         mayguardar = Box.Question("Esta carpeta contiene informes congelados. ¿Está seguro que desea guardar los cambios?")
      End If
      If mayguardar Then
         CType(Informe.Repo.UI, Repositorio.UIRepo).GuardarCambiosIncluyendoCongelados(Informe)
         Box.MensajeInfo("Informe guardado.")
      End If
   End Sub

   <Accion("Copiar informe", 5), AccionBasica()> Public Sub CopiarInforme()
      ' Any failure while copying is shown as a critical message and is not rethrown.
      Try
         CopiarEnPortapapeles()
         Box.MensajeInfo("El informe se ha copiado en el portapapeles. Puede pegarlo en otra carpeta o aplicación.")
      Catch ex As Exception
         Box.MensajeCritico("Ha ocurrido un problema al copiar el informe en el portapapeles.", ex)
      End Try
   End Sub

   <Accion("Pegar informe", 6)> Public Sub PegarInforme()
      ' This guard also stops direct calls on a plain report; PostConstructor only hides the
      ' action.
      If Informe.EsCarpeta = False Then Exit Sub
      Dim c As ClaseBase = ElementoEnPortapapeles()
      ' The paste happens only when the clipboard element is an Informe. If it is empty or of
      ' another type, a warning is shown instead.
      If c IsNot Nothing AndAlso TypeOf c Is Informe Then
         Informe.Pegar(c)
      Else
         Box.MensajeExclamativo("No existe ningún informe copiado en el portapapeles")
      End If
   End Sub

   ''' <summary>
   ''' On a folder, the test requires NuevoInforme to be visible, runs the wizard's Aceptar on a
   ''' fresh report and then deletes that report. On a plain report, the action must be absent.
   ''' </summary>
   Public Overrides Sub Test()
      Dim a As AutoAccion = Me.AutoAcciones.Item(AddressOf NuevoInforme)
      If Informe.EsCarpeta Then
         If AutoAcciones.Items.Contains(a) = False Then
            Throw New Framework.General.SydadexException("Fallo de test. La acción de NuevoInforme debería estar visible")
         End If
         Dim inf As Informe = Informe.NuevoInforme
         Using ac As New ucAsistenteNuevoInforme(inf)
            Using frmcat As New ucSeleccionarCatalogo(Informe.AplicacionEfectiva, Informe.AplicacionEfectiva.Catalogo)

               ac.Aceptar()
            End Using

         End Using
         inf.EliminaElemento()
      Else
         If AutoAcciones.Items.Contains(a) Then
            Throw New Framework.General.SydadexException("Fallo de test. La acción de NuevoInforme debería estar oculta")
         End If
      End If
   End Sub
End Class
End Namespace
