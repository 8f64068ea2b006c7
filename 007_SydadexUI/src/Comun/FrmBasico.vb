' Shows a user control in a modal dialog. The dialog has a header panel with a logo and title, and
' a bottom panel with accept and cancel buttons. The control's attBingoForm attribute supplies the
' titles, border style and button layout. The shared Abrir variants build the form, adjust it, and
' call the instance Abrir, which returns whether the control accepted its changes. On Load the
' form is sized around the control, tab order is set and the control is docked into PanelCentro.
' Events from an assigned repository drive a wait cursor while actions run.
Imports Sydadex.BI.Core
Imports Sydadex.Framework.General
Imports ComponentFactory.Krypton.Navigator


Namespace Comun
Public Class FrmBasico
    ''' <summary>
    ''' Set to True only in AceptarCambios after the control accepts. Abrir returns it, and
    ''' FormClosing checks it so an accepted close does not call Cancelar.
    ''' </summary>
    Dim Resultado As Boolean = False
    Dim ControlUsuario As UserControl
    ''' <summary>
    ''' Read from the control in the constructor, which throws if it is missing. It is also used for
    ''' the short title in the error message in Abrir.
    ''' </summary>
    Dim attBingo As attBingoForm

    ''' <summary>
    ''' Abre un control de usuario en un formulario en el modo de
    ''' captura de datos.
    ''' </summary>
    ''' <param name="userControl"></param>
    ''' <returns></returns>
    Public Shared Function Abrir(ByVal userControl As UserControl) As Boolean
        ' Return f.Abrir is evaluated inside the Using block, so the result is read before the
        ' form is disposed.
        Using f As New FrmBasico(userControl)
            Return f.Abrir
        End Using
    End Function

    ''' <summary>
    ''' Abre el control que representará esta clase en el formulario "FrmAdmin" que muestra listas de objetos.
    ''' </summary>
    ''' <param name="u">Control que contiene la lista</param>
    ''' <param name="r">Repositorio que gestiona las consultas a la base de datos.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function AbrirAdministrador(ByVal u As UserControl, ByVal r As Sydadex.BI.Repositorio.Repo) As Boolean
        ' Repo is assigned before Abrir so that its WithEvents handlers drive the hourglass while
        ' the dialog is open. OkOnly with the "Cerrar" caption leaves a single button, which still
        ' goes through AceptarCambios.
        Using f As New FrmBasico(u)
            f.Repo = r
            f.Botones = MsgBoxStyle.OkOnly
            f.btnAceptar.Text = "Cerrar"
            Return f.Abrir()
        End Using
    End Function

    ''' <summary>
    ''' Abre un control de usuario en un formulario en el modo de
    ''' captura de datos. El formulario no muestra cabecera
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function AbrirSinTitulo(ByVal userControl As UserControl) As Boolean
        Using f As New FrmBasico(userControl)
            f.PanelSuperior.Visible = False
            Return f.Abrir
        End Using
    End Function

    ''' <summary>
    ''' Overload that takes the logo and repository from a ClaseBase through the two-argument
    ''' constructor.
    ''' </summary>
    Public Shared Function Abrir(ByVal userControl As UserControl, ByVal b As ClaseBase) As Boolean
        Using f As New FrmBasico(userControl, b)
            Return f.Abrir
        End Using
    End Function

    Friend Function Abrir() As Boolean
        'Los datos del repo están asignados y el formulario se muestra.
        Select Case Botones
            Case MsgBoxStyle.OkOnly
                btnCancelar.Visible = False
                ' Puts the accept button's right edge where the hidden cancel button's right edge
                ' was, so it keeps the right-hand slot.
                btnAceptar.Left = btnCancelar.Right - btnAceptar.Width
            Case MsgBoxStyle.Information
                ' With no button panel, the dialog ends through the window's own close, so
                ' Resultado stays False unless AceptarCambios is called from elsewhere.
                PanelInferior.Visible = False
            Case MsgBoxStyle.OkCancel
                'Por defecto el formulario ya muestra los botones
        End Select
        Try
            btnAceptar.Focus()
            Me.ShowDialog()
        Catch ex As Exception
            ' Display errors are reported with the attribute's short title, and Resultado is then
            ' returned as it stands.
            FrmExcepcion.Mostrar(Repo, New SydadexException("Error imprevisto al abrir o mostrar un formulario: " & attBingo.TituloCorto, ex))
        End Try
        Return Resultado
    End Function

    Public Property MostrarCabecera() As Boolean
        Get
            Return PanelSuperior.Visible
        End Get
        Set(ByVal Value As Boolean)
            PanelSuperior.Visible = Value
        End Set
    End Property

    Public Property MostrarBotones() As Boolean
        Get
            Return PanelInferior.Visible
        End Get
        Set(ByVal Value As Boolean)
            PanelInferior.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' The chained constructor has already loaded the default logo. A non-Nothing b replaces it
    ''' with the repository's 48-pixel logo and assigns Repo.
    ''' </summary>
    Public Sub New(ByVal userControl As UserControl, ByVal b As ClaseBase)
        Me.New(userControl)
        If b IsNot Nothing Then
            CargarLogo(b.Repo.Logo48)
            Repo = b.Repo()
        End If
    End Sub

    ''' <summary>
    ''' For a given bitmap, the colour of pixel (0,0) is treated as background and made transparent;
    ''' any failure clears the picture. For Nothing, a 48x48 bitmap of the framework icon is shown
    ''' on white, and failures are ignored.
    ''' </summary>
    Public Sub CargarLogo(ByVal bmp As Bitmap)
        If bmp IsNot Nothing Then
            Try
                bmp.MakeTransparent(bmp.GetPixel(0, 0))
                pic.Image = bmp
            Catch ex As Exception
                pic.Image = Nothing
            End Try
        Else
            'Logo por defecto
            Try
                pic.BackColor = System.Drawing.Color.White

                Using SydadexHand As New System.Drawing.Icon(Graficos.SydadexLogo, 48, 48)
                    pic.Image = SydadexHand.ToBitmap
                End Using
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Runs only the designer initialisation; no user control or attribute is attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal u As UserControl)
        If u Is Nothing Then Throw New ArgumentNullException("u")
        Me.ControlUsuario = u

        ControlUsuario.BackColor = System.Drawing.Color.Transparent

        InitializeComponent()

        CargarLogo(Nothing)
        ' Without the attribute, a critical message is shown and the constructor throws, so no
        ' form is returned.
        attBingo = XMLManager.GetAttribute(u, GetType(attBingoForm))
        If attBingo Is Nothing Then
            Box.MensajeCritico("Este formulario no es un BingoForm")
            Throw New ArgumentException("Este formulario no es un BingoForm", "u")
        End If

        Text = attBingo.TituloCorto
        lblTitulo.Text = attBingo.Titulo
        FormBorderStyle = attBingo.EstiloBorde
        ' A fixed size only removes the maximize and minimize boxes; the size limits are applied
        ' in Load.
        If attBingo.TamanyoFijo Then
            MaximizeBox = False
            MinimizeBox = False
        End If

        Botones = attBingo.Botones

        Me.Icon = Sydadex.Framework.General.Graficos.SydadexLogo

        StartPosition = FormStartPosition.CenterScreen

        'Dudo de estas asignaciones.
        Me.ShowInTaskbar = False
        Me.ShowIcon = False

        ' Applies only when the control's single child is exactly a KryptonNavigator, not a
        ' subclass. Tabs move to the left with fixed-top text, the first page is selected, and
        ' direct panel and split-container children of each page are restyled to blend with the
        ' page.
        If Me.ControlUsuario.Controls.Count = 1 AndAlso Me.ControlUsuario.Controls(0).GetType Is GetType(KryptonNavigator) Then
            Dim Navigator As KryptonNavigator = CType(Me.ControlUsuario.Controls(0), KryptonNavigator)
            Navigator.AllowTabFocus = False
            Navigator.AllowPageReorder = False
            Navigator.Bar.TabStyle = ComponentFactory.Krypton.Toolkit.TabStyle.StandardProfile
            Navigator.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
            Navigator.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
            Navigator.SelectedPage = Navigator.Pages.First
            For Each Page In Navigator.Pages
                For Each c As Control In Page.Controls
                    If c.GetType Is GetType(ComponentFactory.Krypton.Toolkit.KryptonPanel) Then
                        CType(c, ComponentFactory.Krypton.Toolkit.KryptonPanel).PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient

                    ElseIf c.GetType Is GetType(SplitContainer) Then
                        Dim sp As SplitContainer = CType(c, SplitContainer)
                        sp.BackColor = System.Drawing.Color.Transparent
                        sp.Panel1.BackColor = System.Drawing.Color.Transparent
                        sp.Panel2.BackColor = System.Drawing.Color.Transparent
                    End If
                Next
            Next
        End If
    End Sub

    Private Sub frmBasico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.ShowInTaskbar Then
            Me.ShowIcon = True
        Else
            'Cuadro de diálogo: No debe tener botones de control en el sistema.
        End If

        'Dejamos el ancho del formulario con un ancho mínimo.
        Me.Width = (Me.Width + (ControlUsuario.Width - Me.PanelCentro.Width))
        Me.Height = (Me.Height + (ControlUsuario.Height - Me.PanelCentro.Height))

        Dim minsize As System.Drawing.Size
        minsize = ControlUsuario.MinimumSize

        ' An empty MinimumSize (0,0) falls back to the control's current size. extrasize is
        ' everything around the panel: borders, header and footer.
        If minsize.IsEmpty Then
            minsize = ControlUsuario.Size
        End If

        Dim extrasize As System.Drawing.Size = (Me.Size - Me.PanelCentro.Size)
        Me.MinimumSize = minsize + extrasize

        Dim maxsize As System.Drawing.Size = ControlUsuario.MaximumSize
        ' A maximum is applied only when the control declares one.
        If Not maxsize.IsEmpty Then
            extrasize = (Me.Size - Me.PanelCentro.Size)
            Me.MaximumSize = maxsize + extrasize
        End If

        ' Centres the form by hand on the primary screen bounds.
        Me.Top = (My.Computer.Screen.Bounds.Height - Me.Height) / 2
        Me.Left = (My.Computer.Screen.Bounds.Width - Me.Width) / 2


        'Cargamos el UserControl en el formulario
        OrdenarControles(ControlUsuario)
        ' Tab order is computed before the control is added. Dock Fill then makes the control
        ' follow the panel when the form is resized.
        PanelCentro.Controls.Add(ControlUsuario)
        ControlUsuario.Dock = DockStyle.Fill
        ControlUsuario.BringToFront()
    End Sub

    ''' <summary>
    ''' Gives each child of cc a TabIndex offset from cc's own TabIndex, in position order. n grows
    ''' by 1 per child, plus that child's child count once for each of its children. For example, if
    ''' A has 2 children and B follows, A gets +1, n becomes 1+2+2+1=6, and B gets +6.
    ''' </summary>
    Private Function OrdenarControles(ByVal cc As Control) As Integer
        Dim n As Integer = 1
        ' Sorting by absolute top, then left, numbers the controls row by row and, within a row,
        ' left to right.
        For Each c As Control In (From c2 As Control In cc.Controls Order By PosicionTop(c2), PosicionLeft(c2) Select c2)
            c.TabIndex = cc.TabIndex + n
            'Si es un TabControl ordenamos cada TabPage
            If c.GetType Is GetType(TabControl) Then
                For Each tb As TabPage In CType(c, TabControl).TabPages()
                    OrdenarControles(tb)
                Next
            End If
            'Ordenamos los controles del contenedor.
            For Each s As Control In c.Controls
                OrdenarControles(s)
                n += c.Controls.Count
            Next
            'Pasamos al siguiente
            n += 1
        Next
    End Function

    ''' <summary>
    ''' Adds Top along the parent chain up to the topmost control. Before Load adds the control to
    ''' the panel, the chain ends at ControlUsuario.
    ''' </summary>
    Friend Function PosicionTop(ByVal c As Control) As Integer
        If c.Parent Is Nothing Then
            Return c.Top
        Else
            Return c.Top + PosicionTop(c.Parent)
        End If
    End Function

    Friend Function PosicionLeft(ByVal c As Control) As Integer
        If c.Parent Is Nothing Then
            Return c.Left
        Else
            Return c.Left + PosicionLeft(c.Parent)
        End If
    End Function

    Private Sub PanelSuperior_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelSuperior.Click
        ' Clicking the header cycles FormBorderStyle through values 0 to 6, wrapping from 6 back
        ' to 0.
        Me.FormBorderStyle = (Me.FormBorderStyle + 1) Mod 7
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelSuperior.Paint
        Using p As New System.Drawing.Pen(System.Drawing.Color.Gray, 1)
            ' Draws a gray separator 3 pixels above the header's bottom edge, inset 3 pixels on
            ' each side. The Resize handler invalidates the header so the line follows the new
            ' width.
            Dim lineY As Single = PanelSuperior.Height - 3
            Dim lineX As Single = PanelSuperior.Width
            e.Graphics.DrawLine(p, 3, lineY, lineX - 3, lineY)
        End Using
    End Sub

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.PanelSuperior.Invalidate()
    End Sub

    Public Property TituloCorto() As String
        Get
            Return Text
        End Get
        Set(ByVal value As String)
            Text = value
        End Set
    End Property

    Public Property Titulo() As String
        Get
            Return lblTitulo.Text
        End Get
        Set(ByVal value As String)
            lblTitulo.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Set from the attribute in the constructor; AbrirAdministrador overrides it to OkOnly.
    ''' </summary>
    Public Property Botones As MsgBoxStyle

#Region "Compatibilidad"

    ''' <summary>
    ''' The dialog closes only when the control's Aceptar returns True; otherwise it stays open. The
    ''' CType cast requires ControlUsuario to implement IBingoForm.
    ''' </summary>
    Public Sub AceptarCambios()
        If CType(ControlUsuario, IBingoForm).Aceptar Then
            Resultado = True
            Me.Close()
            Refresh()
        End If
    End Sub

    Friend Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        AceptarCambios()
    End Sub

    Private Sub frmBasico_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelar runs only for closes reported as UserClosing before acceptance. AceptarCambios
        ' sets Resultado first, so its own Close skips this.
        If e.CloseReason = CloseReason.UserClosing And Not Resultado AndAlso ControlUsuario IsNot Nothing Then
            Dim ib As IBingoForm = CType(ControlUsuario, IBingoForm)
            If ib IsNot Nothing Then ib.Cancelar()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' WithEvents attaches the hourglass handlers whenever a repository is assigned. While Repo is
    ''' Nothing, no actions are tracked.
    ''' </summary>
    Private WithEvents Repo As Sydadex.BI.Repositorio.Repo
#End Region

#Region "Control de hourglass"

    ''' <summary>
    ''' Starts are recorded only while the form is visible, so actions begun before ShowDialog are
    ''' not counted.
    ''' </summary>
    Friend Sub IniciaEjecucionAccion(ByVal sender As Object, ByVal e As SydadexAccionEventArgs) Handles Repo.IniciaEjecucion
        If Me.Visible Then
            Me.Cursor = Cursors.WaitCursor
            AccionesEnCurso.Enqueue(e.Accion)
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        End If
    End Sub

    Public Sub FinalizaEjecucionAccion(ByVal sender As Object, ByVal e As SydadexAccionEventArgs) Handles Repo.FinalizaEjecucion
        If Me.Visible Then
            ' The Integer Count is read as a Boolean, so a finish with an empty queue does
            ' nothing. The default cursor returns only when no started action remains.
            If AccionesEnCurso.Count Then AccionesEnCurso.Dequeue()
            If AccionesEnCurso.Count = 0 Then Me.Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Used only as a count of running actions: entries are removed one per finish regardless of
    ''' which action ended.
    ''' </summary>
    Private AccionesEnCurso As New Queue(Of String)
#End Region

End Class
End Namespace
