' Builds the editor for an ad hoc report. A ucInforme fills the right panel, and a navigator on
' the left holds a tree of the catalogue's variables and the report's property grid. Abrir hosts
' this control in a modal form whose size is written back to the report on each resize. In that
' form, F5 refreshes the report and F9 toggles the dependency view. The left panel can collapse to
' a sideways header and remembers its width so it can be restored.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.UI.Controles

Namespace EditorAplicaciones
<AttMetaClase(TiposBase.AplicacionAdHoc)> _
Friend Class frmInformeAdHoc
    Inherits UserControl


    Private Informe As BI.Aplicaciones.Informe
    Private ucInforme As Sydadex.UI.EditorAplicaciones.ucInforme

    Public Sub New(ByVal i As BI.Aplicaciones.Informe)
        InitializeComponent()
        Informe = i

        Me.ucInforme = New ucInforme(Informe)
        Me.ucInforme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.ucInforme)

        ' The tree is rooted at the catalogue's Objetos and limited to TiposBase.Variable; NuevoTV
        ' gives it the repository's 16-pixel image list.
        Dim TB As Sydadex.UI.Controles.BingoTreeView = NuevoTV(Informe.CatalogoEfectivo.Objetos, TiposBase.Variable)
        tabCatalogo.Controls.Add(TB)


        ' The property grid belongs to ucInforme and is only placed in this tab.
        tabPropiedades.Controls.Add(ucInforme.frmPropiedades)

        KryptonNavigator1.SelectedPage = tabCatalogo

        ' Without a 32-pixel repository logo, the Sydadex logo is drawn at 32 pixels instead.
        KryptonHeaderGroup1.ValuesPrimary.Image = If(Informe.Repo.Logo32, Sydadex.Framework.General.Graficos.IcoToBitmap(Sydadex.Framework.General.Graficos.SydadexLogo, 32))
        KryptonHeaderGroup1.ValuesPrimary.Heading = Informe.AplicacionEfectiva.Nombre

    End Sub


    ''' <summary>
    ''' This handler is not bound with Handles; Abrir attaches it to the host form's KeyUp, and
    ''' KeyPreview lets the form see keys before its focused children do.
    ''' </summary>
    Private Sub frmInformeAdHoc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            ActualizarInforme()
        ElseIf e.KeyCode = Keys.F9 Then
            VerDependencias = Not VerDependencias
        End If
    End Sub

    ''' <summary>
    ''' Forwards to ucInforme, reading False and ignoring writes while no ucInforme exists.
    ''' </summary>
    Public Property VerDependencias As Boolean
        Get
            If Me.ucInforme IsNot Nothing Then
                Return Me.ucInforme.VerDependencias
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            If Me.ucInforme IsNot Nothing Then
                Me.ucInforme.VerDependencias = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shows a critical message instead of refreshing when there is no ucInforme or its report's
    ''' catalogue is Nothing.
    ''' </summary>
    Public Sub ActualizarInforme()
        If Me.ucInforme Is Nothing Then
            Sydadex.UI.Comun.Box.MensajeCritico("No hay ningún informe abierto en este momento.")
        ElseIf Me.ucInforme.Informe.CatalogoEfectivo Is Nothing Then
            Sydadex.UI.Comun.Box.MensajeCritico("No tiene acceso al catálogo de este informe o éste ha sido eliminado.")
        Else
            Me.ucInforme.ActualizarInforme()
        End If
    End Sub

    Private WithEvents frm As Form
    Public Sub Abrir()
        frm = New Form
        frm.Text = "Sydadex Análisis [Informe ad hoc]"
        frm.Size = Informe.Size
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.KeyPreview = True
        AddHandler frm.KeyUp, AddressOf frmInformeAdHoc_KeyUp
        frm.Controls.Add(Me)
        Me.Dock = DockStyle.Fill
        ' ShowDialog blocks until the form closes. The steps after it unhook the key handler and
        ' detach this control before the form is disposed, so disposing the form does not also
        ' dispose this control.
        frm.ShowDialog()
        RemoveHandler frm.KeyUp, AddressOf frmInformeAdHoc_KeyUp
        frm.Controls.Remove(Me)
        frm.Dispose()

    End Sub

    Public Function NuevoTV(ByVal miPadre As BI.Core.ClaseBase, ByVal objetoPermitido As BI.Core.TiposBase) As Sydadex.UI.Controles.BingoTreeView
        Dim ret As New Sydadex.UI.Controles.BingoTreeView(miPadre, objetoPermitido)
        ' CType throws if Repo.UI is not a UIRepo.
        ret.ImageList = CType(Informe.Repo.UI, Repositorio.UIRepo).ImageList16
        ret.HideSelection = False
        ret.Dock = DockStyle.Fill
        Return ret
    End Function


    ''' <summary>
    ''' Keeps the report's Size in step with the dialog, so the next Abrir opens at the size it was
    ''' closed with.
    ''' </summary>
    Private Sub frm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm.Resize
        If Informe IsNot Nothing Then
            Informe.Size = frm.Size
        End If
    End Sub

    ''' <summary>
    ''' The collapsed state is read back from IsSplitterFixed, so that flag and the layout below
    ''' must be changed together.
    ''' </summary>
    Public Property Cerrado As Boolean
        Get
            Return KryptonSplitContainer1.IsSplitterFixed
        End Get
        Set(value As Boolean)
            KryptonSplitContainer1.SuspendLayout()
            KryptonSplitContainer1.IsSplitterFixed = value
            If value Then
                KryptonSplitContainer1.FixedPanel = FixedPanel.Panel1
                ' The width is saved before the panel shrinks, so expanding can restore it; for
                ' example, a 250-pixel panel shrinks to the header's preferred height and later
                ' returns to 250.
                _Ancho = KryptonSplitContainer1.SplitterDistance
                btnCollapse.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowLeft
                KryptonSplitContainer1.SplitterDistance = KryptonHeaderGroup1.PreferredSize.Height
                KryptonHeaderGroup1.HeaderPositionPrimary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
                btnCollapse.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Far
            Else
                KryptonSplitContainer1.FixedPanel = FixedPanel.None
                ' _Ancho keeps its default of 0 until the panel has been collapsed once.
                KryptonSplitContainer1.SplitterDistance = _Ancho

                btnCollapse.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowRight
                KryptonHeaderGroup1.HeaderPositionPrimary = ComponentFactory.Krypton.Toolkit.VisualOrientation.Top
                btnCollapse.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Far
            End If
            KryptonSplitContainer1.ResumeLayout()
        End Set
    End Property
    Dim _Ancho As Integer
    Private Sub btnCollapse_Click(sender As Object, e As EventArgs) Handles btnCollapse.Click
        Cerrado = Not Cerrado
    End Sub
End Class
End Namespace
