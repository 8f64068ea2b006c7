' Provides file-level actions for a desktop form: creating a local solution, opening one from disk
' and connecting to a server by URL. Each action method is registered in an AutoAcciones
' collection built around this instance. The constructor assigns icons by looking entries up
' through delegates to those methods. The actions that replace the current solution first check
' frm.Cerrarable, and they call frm.Cerrar just before frm.AbrirSolucion, so the open solution
' closes only after the user has supplied a replacement.
Imports Sydadex.BI.Core
Imports Sydadex.UI.Repositorio
Imports Sydadex.UI.Comun
Imports System.Windows.Forms
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.Framework.General

Namespace Repositorio
    <AttMetaClase(TiposBase.NADA)> _
    Friend Class AccionesArchivo

        ''' <summary>
        ''' Must be set through the second constructor before any action runs, because every action
        ''' dereferences it.
        ''' </summary>
        Private frm As IFrmBingo
        Private Acciones As New AutoAcciones(Me)

        Public Sub New()
            ' Icons are keyed by delegate: Item(AddressOf …) returns the collection entry for that
            ' method.
            Acciones.Item(AddressOf NuevaSolucionLocal).Icono16 = My.Resources.NuevaSolucion24
            Acciones.Item(AddressOf AbrirSolucion).Icono16 = My.Resources.Folder24
            Acciones.Item(AddressOf ConectarServidor).Icono16 = My.Resources.ConectarServidor24
        End Sub

        Public Sub New(frm As IFrmBingo)
            ' Chains to the parameterless constructor so the icons are assigned before the form is
            ' stored.
            Me.New()
            Me.frm = frm
        End Sub

        Friend Function Items() As IEnumerable(Of AutoAccion)
            Return Acciones.Items
        End Function

        <Accion("Nueva solución", 1)> _
        <GrupoArchivo()> _
        <SoloLocalYAdmins()> _
        <SoloDesktop()> _
        Public Sub NuevaSolucionLocal()
            If Not frm.Cerrarable Then Exit Sub
            Dim r = UIRepo.AsistenteNuevaSolucion
            ' A Nothing result means the wizard produced no solution, and the current solution
            ' stays open.
            If r Is Nothing Then Exit Sub
            frm.Cerrar()
            frm.AbrirSolucion(r)
        End Sub

        Public Sub NuevaSolucionLaBiblio()
            Dim r = Repo.NuevaSolucionLaBiblio
            ' Every panel of the first report of the first application is shrunk to 50 by 50
            ' before opening; First throws if the new solution has no application or no report.
            Dim paneles = r.aplicaciones.First.Informes.First.Paneles.TodosLosPaneles.ToList
            paneles.ForEach(Sub(p) p.Size = New Drawing.Size(50, 50))
            frm.AbrirSolucion(r)
        End Sub

        <Accion("Abrir solución", 2)> _
        <GrupoArchivo()> _
        <SoloLocalYAdmins()> _
        <SoloDesktop()> _
        Public Sub AbrirSolucion()
            If Not frm.Cerrarable Then Exit Sub
            Using aLocal As OpenFileDialog = UI.Comun.UIHelpers.OpenFileDialog()
                If aLocal.ShowDialog() = DialogResult.OK Then
                    frm.Cerrar()
                    ' True goes with a local file path, while ConectarServidor passes False
                    ' together with a URL.
                    frm.AbrirSolucion(aLocal.FileName, True)
                End If
            End Using
        End Sub

        <Accion("Conectar con servidor", 3)> _
        <GrupoArchivo()> _
        <SoloLocalYAdmins()> _
        <SoloDesktop()> _
        Public Sub ConectarServidor()
            If Not frm.Cerrarable Then Exit Sub
            Dim servidorDefault = Helpers.DefaultSydadexServer
            Dim miURL As String = Box.InputBox("Escriba la dirección URL de un servidor Sydadex Classic", servidorDefault)

            If miURL = String.Empty Then Exit Sub

            ' Only absolute, well-formed URIs pass; for example, a bare host name without a scheme
            ' fails here and shows a warning, leaving the open solution untouched.
            If Uri.IsWellFormedUriString(miURL, UriKind.Absolute) Then
                frm.Cerrar()
                frm.AbrirSolucion(miURL, False)
            Else
                Box.MensajeExclamativo("La ubicación seleccionada no corresponde as una URL válida.")
            End If

        End Sub


    End Class

End Namespace
