' Shows one image per row of a query result. Actualizar binds the query's table view to a
' BindingSource and navigator and picks the first dimension column. Each time the current row
' changes, that column's value is read as a web address (downloaded to a temp file) or a local
' path, then loaded into PictureBox1. Load failures appear in tslError, and any error text forces
' the navigator visible. The row-change handler reads Query and PrimeraDimension, so Actualizar
' must run first. Drags and right-clicks on the picture are passed on as dependency events.
Imports Sydadex.BI

Namespace EditorAplicaciones
Partial Class ucImagen
    Inherits System.Windows.Forms.UserControl
    Implements IControlPanelBase

    Public WithEvents PanelBase As BI.Aplicaciones.Panel
    Public Event SeleccionCambiada(sender As Object) Implements IControlPanelBase.SeleccionCambiada
    ''' <summary>
    ''' Set by Actualizar and read by the row-change and error-text handlers, which fall back to it
    ''' for the row count.
    ''' </summary>
    Dim Query As BI.Consultas.TareaQuery
    ''' <summary>
    ''' First query object flagged as a dimension; its alias names the column holding each row's
    ''' image location.
    ''' </summary>
    Dim PrimeraDimension As BI.Consultas.ObjetoConsulta
    Private WithEvents ControlInforme As ucInforme

    Public Sub New(ByVal miControlInforme As ucInforme, ByVal pb As BI.Aplicaciones.Panel)
        InitializeComponent()
        ControlInforme = miControlInforme
        PanelBase = pb
        Me.tslError.Text = ""

        If ControlInforme IsNot Nothing Then
            ' The navigator takes the report control's renderer so both look alike; the
            ' RendererChanged handler keeps them in step afterwards.
            Me.BindingNavigator1.Renderer = ControlInforme.Renderer
        End If
    End Sub

    Private Sub ControlInforme_RendererChanged(sender As Object, e As EventArgs) Handles ControlInforme.RendererChanged
        If Me.BindingNavigator1 IsNot Nothing Then
            Me.BindingNavigator1.Renderer = ControlInforme.Renderer
        End If

    End Sub

    Sub Actualizar(ByVal q As BI.Consultas.TareaQuery) Implements IControlPanelBase.Actualizar
        ' Pivot queries are rejected before any field or binding is touched.
        If PanelBase.ConsultaPrincipal.EsPivot Then Throw New Framework.General.SydadexException("No se puede transformar una tabla cruzada en un velocímetro!")

        ' If the picture box has been detached from its parent, it is put back, filling the
        ' control and sitting on top.
        If PictureBox1.Parent Is Nothing Then
            Me.Controls.Add(PictureBox1)
            PictureBox1.Enabled = True
            PictureBox1.Dock = DockStyle.Fill
            PictureBox1.BringToFront()
        End If

        BindingNavigatorDeleteItem.Visible = False
        BindingNavigatorAddNewItem.Visible = False
        Query = q
        Me.BackColor = Color.White


        For Each o As BI.Consultas.ObjetoConsulta In q.ObjetosConsulta
            If o.EsDimension Then
                PrimeraDimension = o
                Exit For
            End If
        Next

        Me.BindingSource1.DataSource = q.DataTable.DefaultView

        ' The navigator is only useful for paging or showing errors. One row with no error hides
        ' it; three rows show it.
        Me.BindingNavigator1.Visible = q.DataTable.Rows.Count > 1 Or (tslError.Text <> "")
        Me.BindingNavigator1.BindingSource = BindingSource1
    End Sub

    Private Sub tslError_TextChanged(sender As Object, e As EventArgs) Handles tslError.TextChanged
        If tslError.Text <> "" Then
            Me.BindingNavigator1.Visible = True
        ElseIf Not Query Is Nothing AndAlso Not Query.DataTable Is Nothing Then
            Me.BindingNavigator1.Visible = Query.DataTable.Rows.Count > 1
        End If

    End Sub

    Private Sub BindingSource1_CurrentItemChanged(sender As Object, e As EventArgs) Handles BindingSource1.CurrentItemChanged
        ' Each row starts with no error; clearing the text also re-evaluates navigator visibility
        ' through the TextChanged handler.
        tslError.Text = ""
        If Query.DataTable.DefaultView.Count <> 0 And Not PrimeraDimension Is Nothing Then
            PictureBox1.Visible = True

            Dim FilasSeleccionadas = CType(BindingSource1.Current, System.Data.DataRowView)
            Dim img As Bitmap = Nothing
            ' The image shown so far is released once another takes its place, so its file is not
            ' left locked.
            Dim anterior As Image = Me.PictureBox1.Image

            ' A missing column or a null cell leaves img as Nothing, so the previous picture is
            ' cleared without an error message.
            If FilasSeleccionadas.DataView.Table.Columns.Contains(PrimeraDimension.CampoAlias()) AndAlso Not FilasSeleccionadas.Row.IsNull(PrimeraDimension.CampoAlias) Then

                Dim UR As String = CType(FilasSeleccionadas.Item(PrimeraDimension.CampoAlias()), String)
                Dim path As String

                If UR.ToLower.StartsWith("http") Then
                    Dim Cliente As New System.Net.WebClient
                    ' The temp name keeps the image's extension: "tmp1A2.tmp" with a URL ending in
                    ' ".png" becomes "tmp1A2.png".
                    path = My.Computer.FileSystem.GetTempFileName.Replace(".tmp", IO.Path.GetExtension(UR))
                    Try
                        Cliente.DownloadFile(UR, path)
                    Catch ex As Exception
                        tslError.Text = ex.Message
                        Me.PictureBox1.Image = Nothing
                        If anterior IsNot Nothing Then anterior.Dispose()
                        Exit Sub
                    End Try
                Else
                    path = CType(FilasSeleccionadas.Item(PrimeraDimension.CampoAlias()), String)
                End If

                Try
                    If IO.File.Exists(path) Then
                        img = New Bitmap(path)
                    Else
                        tslError.Text = "La imagen no existe"
                    End If
                Catch ex As Exception
                    tslError.Text = ex.Message
                    img = Nothing
                End Try
            End If

            ' The new image is assigned before the old one is disposed, so the picture box never
            ' holds a disposed image.
            Me.PictureBox1.Image = img
            If anterior IsNot Nothing Then anterior.Dispose()

        Else
            PictureBox1.Visible = False
        End If

    End Sub


    Public Event Pintando(sender As Object) Implements IControlPanelBase.Pintando

    Public Event DragOverDependencia(sender As Object, e As DragEventArgs) Implements IControlPanelBase.DragOverDependencia
    Private Sub App_DragOver(sender As Object, e As DragEventArgs) Handles PictureBox1.DragOver

        ' Only drags that carry a Dependencia are forwarded; any other drag data is ignored.
        If e.Data.GetDataPresent(GetType(BI.Aplicaciones.Dependencia)) Then
            RaiseEvent DragOverDependencia(Me, e)
        End If

    End Sub


    Public Event BeginDragDependencia(sender As Object, e As MouseEventArgs) Implements IControlPanelBase.BeginDragDependencia
    Private Sub GaugeContainer1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown

        ' Unlike the drag handlers, this passes on the picture box as sender rather than the
        ' control.
        If e.Button = MouseButtons.Right Then RaiseEvent BeginDragDependencia(sender, e)
    End Sub

    Public Event DropDependencia(sender As Object, e As DragEventArgs) Implements IControlPanelBase.DropDependencia
    Private Sub App_DragDrop(sender As Object, e As DragEventArgs) Handles PictureBox1.DragDrop
        If e.Data.GetDataPresent(GetType(BI.Aplicaciones.Dependencia)) Then
            RaiseEvent DropDependencia(Me, e)
        End If

    End Sub

    Public Event EstructuraCambiada(sender As Object) Implements IControlPanelBase.EstructuraCambiada

    Public Sub Copiar() Implements IControlPanelBase.Copiar
        ' With no image shown (no rows, or a load error) there is nothing to copy.
        If Me.PictureBox1.Image IsNot Nothing Then Clipboard.SetDataObject(Me.PictureBox1.Image)
    End Sub

    ReadOnly Property ClausulaWhere(ByVal deps As IEnumerable(Of BI.Aplicaciones.Dependencia)) As IEnumerable(Of BI.Consultas.FiltroEntrada)
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property ControlVinculable As Control Implements IControlPanelBase.ControlVinculable
        Get
            ' The picture box is the surface whose drag and mouse events are turned into the
            ' dependency events above.
            Return PictureBox1
        End Get
    End Property

#Region "IControlPanelBase"
    Public Event ErrorInesperado(sender As Object, e As System.Exception) Implements IControlPanelBase.ErrorInesperado
#End Region

End Class
End Namespace
