' Shows the visible maps sorted by name, previews the selected map in an embedded browser, and
' exports territory IDs as a semicolon-separated CSV. Selecting a map sends up to 100 of its
' zones, each with a random value, to Request.CreateMap and opens the returned address. Any error
' from that call is shown as a small HTML page in the browser. The export is built from local map
' data, or from the remote layers when Ctrl is held.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.UI.Tuent
Imports Sydadex.UI.Comun
Namespace Catalogos
<attBingoForm(TiposBase.cInfoTuent, "Dimensión geográfica", "Esta pantalla muestra los mapas disponibles y los ID que deben utilizarse para su correcta visualización.", FormBorderStyle.Sizable, MsgBoxStyle.OkOnly)>
Friend Class FrmInfoTuent
    Implements IBingoForm

    ''' <summary>
    ''' Created with the form and docked into the txtTituloMapa panel by the constructor, where it
    ''' shows each selected map.
    ''' </summary>
    Private WebControl As New WebBrowser()

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        'cargar mapas
        listMapas.Items.Clear()
        ' The list holds Mapa objects, not strings, so the selection handler can cast SelectedItem
        ' back to Mapa.
        listMapas.Items.AddRange(
            Mapas.Mapas().Where(Function(m) m.Mostrar()).OrderBy(Function(m) m.Nombre).ToArray()
        )

        'webview
        WebControl.Dock = DockStyle.Fill
        txtTituloMapa.Panel.Controls.Add(WebControl)

    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub

    Private Sub lnkDescargar_LinkClicked(sender As Object, e As EventArgs) Handles lnkDescargar.LinkClicked
        Dim csv As String = LayersCsv()
        ' The local CSV is always built first and is only replaced when Ctrl is held during the
        ' click.
        If My.Computer.Keyboard.CtrlKeyDown Then
            csv = GetLayersCsv()
        End If

        Dim dlg As New SaveFileDialog()
        dlg.Title = "Exportar ID territorios"
        dlg.DefaultExt = "csv"
        dlg.FileName = "mapas"
        dlg.CheckPathExists = True
        dlg.ValidateNames = True
        If dlg.ShowDialog() = DialogResult.OK Then
            ' Passing False for append overwrites any existing file.
            My.Computer.FileSystem.WriteAllText(dlg.FileName, csv, False)
            Box.MensajeInfo("Fichero CSV guardado.")
        End If
    End Sub

    Private Function LayersCsv() As String
        ' Takes zones from every map, including those hidden from the list by Mostrar.
        Dim zonas As List(Of Zona) = Mapas.Mapas().SelectMany(Function(m) m.Zonas()).ToList()
        Dim lineas As New List(Of String)({"id_territorio;territorio;mapa"})
        lineas.AddRange(
            zonas.OrderBy(Function(z) z.Mapa.Id).ThenBy(Function(z) z.Id).Select(Function(z) String.Join(";", {z.Id, z.Nombre, z.Mapa.Nombre}))
        )
        Return String.Join(vbCrLf, lineas)
    End Function

    Private Function GetLayersCsv() As String
        Dim layers As IEnumerable(Of LayerItem) = Request.GetLayers()
        Dim lineas As New List(Of String)({"id_territorio;territorio;mapa"})
        ' Makes one GetFids request per layer, so the number of calls grows with the number of
        ' layers.
        For Each layer As LayerItem In layers
            Dim fids As IEnumerable(Of FidItem) = Request.GetFids(layer)
            lineas.AddRange(fids.Select(Function(fid) String.Join(";", New Object() {fid.fid, fid.name, layer.name})))
        Next
        Return String.Join(vbCrLf, lineas)
    End Function

    Private Sub listMapas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listMapas.SelectedIndexChanged
        Dim seleccionado As Mapa = CType(listMapas.SelectedItem, Mapa)
        If seleccionado Is Nothing Then
            txtTituloMapa.Text = ""
            WebControl.Navigate("about:blank")
            Return
        End If

        txtTituloMapa.Text = seleccionado.Nombre
        ' Mod Integer.MaxValue keeps the Long tick count within Int32 range for the seed.
        Dim rnd As New Random(CInt(DateTime.Now.Ticks Mod Integer.MaxValue))
        Try
            ' Values fall between 1 and 99 because the upper bound of Next is exclusive, and
            ' Take(100) keeps only the lowest 100 zone IDs.
            Dim url As Uri = Request.CreateMap(
                seleccionado.Zonas().OrderBy(Function(z) z.Id).Select(Function(z) New DataPoint(CInt(z.Id), rnd.Next(1, 100))).Take(100).ToArray()
            )
            WebControl.Navigate(url)
        Catch ex As Exception
            ' A failure in CInt or CreateMap is shown in the browser instead of being raised to
            ' the caller.
            Dim html As String = String.Format("<html><body><p>{0}</p></body></html>", ex.Message)
            WebControl.DocumentStream = New IO.MemoryStream(System.Text.Encoding.Default.GetBytes(html))
        End Try
    End Sub

End Class


End Namespace
