Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

Namespace Comun
    ''' <summary>
    ''' Pantalla de bienvenida del escritorio: las soluciones recientes (doble clic o menú para abrirlas) y
    ''' las tres formas de empezar: nueva solución, abrir un archivo .bi o conectar con un servidor.
    ''' </summary>
    Friend Class FrmBienvenida
        Inherits UserControl

        ''' <summary>
        ''' Holds SolucionRecienteListItem objects, which the handlers below cast back to that type.
        ''' </summary>
        Friend WithEvents KryptonListBoxSoluciones As New KryptonListBox With {.Dock = DockStyle.Fill}
        Private WithEvents btnNueva As New KryptonButton With {.Text = "Nueva solución", .Dock = DockStyle.Top, .Height = 32}
        Private WithEvents btnAbrir As New KryptonButton With {.Text = "Abrir solución...", .Dock = DockStyle.Top, .Height = 32}
        Private WithEvents btnServidor As New KryptonButton With {.Text = "Conectar con servidor...", .Dock = DockStyle.Top, .Height = 32}
        ''' <summary>
        ''' Every way out of this screen opens a solution through this desktop's AbrirSolucion.
        ''' </summary>
        Private ReadOnly Desktop As IFrmBingo

        Public Sub New(ByVal miDesktop As IFrmBingo)
            Desktop = miDesktop
            Dim botones As New KryptonPanel With {.Dock = DockStyle.Left, .Width = 200}
            ' Docking runs from the last control added to the first, so the buttons stack top to
            ' bottom as Nueva, Abrir, Servidor.
            botones.Controls.AddRange({btnServidor, btnAbrir, btnNueva})
            ' The Fill list is added first so it docks last and takes only the space left by the
            ' label at the top and the button panel on the left.
            Controls.Add(KryptonListBoxSoluciones)
            Controls.Add(botones)
            Controls.Add(New KryptonLabel With {.Text = "Soluciones recientes", .Dock = DockStyle.Top})
            ' Most recent access comes first, and entries whose ExisteArchivo is False are not
            ' listed.
            For Each r In dsSolucionesRecientes.Create.RECIENTES.Rows.Cast(Of dsSolucionesRecientes.RECIENTESRow).OrderByDescending(Function(x) x.ULTIMO_ACCESO)
                Dim item As New SolucionRecienteListItem(Me, r)
                If item.ExisteArchivo Then KryptonListBoxSoluciones.Items.Add(item)
            Next
        End Sub

        Public Sub Abrir(ByVal item As SolucionRecienteListItem)
            ' EsArchivo tells AbrirSolucion whether Nombre is a file path or a server address,
            ' matching the True and False passed by the buttons below.
            Desktop.AbrirSolucion(item.Nombre, item.EsArchivo)
        End Sub

        Private Sub KryptonListBoxSoluciones_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonListBoxSoluciones.DoubleClick
            ' TryCast yields Nothing when nothing is selected, so a double click on empty space
            ' does nothing.
            Dim item = TryCast(KryptonListBoxSoluciones.SelectedItem, SolucionRecienteListItem)
            If item IsNot Nothing Then Abrir(item)
        End Sub

        Private Sub KryptonListBoxSoluciones_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles KryptonListBoxSoluciones.MouseUp
            If e.Button <> MouseButtons.Right Then Return
            Dim i = KryptonListBoxSoluciones.IndexFromPoint(e.Location)
            ' A right click below the last item gives an index of -1 and shows no menu.
            If i < 0 Then Return
            ' Selecting the row first shows the user which solution the menu is for.
            KryptonListBoxSoluciones.SelectedIndex = i
            CType(KryptonListBoxSoluciones.Items(i), SolucionRecienteListItem).ContextMenu.Show(KryptonListBoxSoluciones, e.Location)
        End Sub

        Private Sub btnNueva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNueva.Click
            ' A Nothing result from the wizard opens nothing.
            Dim r = Repositorio.UIRepo.AsistenteNuevaSolucion()
            If r IsNot Nothing Then Desktop.AbrirSolucion(r)
        End Sub

        Private Sub btnAbrir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAbrir.Click
            ' Using disposes the dialog. If the dialog does not return OK, nothing opens; True
            ' marks the name as a file path.
            Using dlg = UIHelpers.OpenFileDialog
                If dlg.ShowDialog = DialogResult.OK Then Desktop.AbrirSolucion(dlg.FileName, True)
            End Using
        End Sub

        Private Sub btnServidor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnServidor.Click
            Dim url As String = Box.InputBox("Escriba la dirección URL de un servidor Sydadex Classic", Framework.General.Helpers.DefaultSydadexServer)
            ' An empty answer returns without a message.
            If url = String.Empty Then Return
            ' Only a well-formed absolute URL is opened as a server address; input with no scheme,
            ' such as "localhost", gets the warning instead.
            If Uri.IsWellFormedUriString(url, UriKind.Absolute) Then
                Desktop.AbrirSolucion(url, False)
            Else
                Box.MensajeExclamativo("La ubicación seleccionada no corresponde a una URL válida.")
            End If
        End Sub
    End Class
End Namespace
