' A dialog form that edits one catalog's settings. The constructor copies the Catalogo's values
' into the form's controls and embeds child controls for the catalog tab, permissions and
' parameters. Aceptar writes the values back only if the embedded catalog tab accepts, and then
' rereads the catalog's databases. Until then, edits live only in the controls and the Propietario
' property. Cancelar therefore has nothing to undo for those fields.
Imports Sydadex.BI.Core
Imports ComponentFactory.Krypton.Toolkit
Imports System.Windows.Forms
Imports Sydadex.BI.Seguridad
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Repositorio

Namespace Catalogos
<Comun.attBingoForm(TiposBase.Catalogo, "Catálogo", "Un catálogo es la meta-estructura de una base de datos. Incluye la definición de todas las tablas, campos y relaciones. Defina las características principales de este catálogo.", FormBorderStyle.FixedSingle)> _
Friend Class FrmCatalogo
    Implements Comun.IBingoForm

    ''' <summary>
    ''' Embedded tab whose own Aceptar decides whether this form saves anything.
    ''' </summary>
    Dim ucCatalogo As TabCatalogo
    Dim Catalogo As Sydadex.BI.Catalogos.Catalogo
    Private WithEvents AdminParametros As Sydadex.UI.Controles.BingoListAdmin


    Public Sub New(ByVal miCatalogo As Sydadex.BI.Catalogos.Catalogo)

        ' This call is required by the designer.
        InitializeComponent()

        ' Catalogo must be assigned first, because every following line reads from it.
        Catalogo = miCatalogo

        ucCatalogo = New TabCatalogo(Catalogo)
        ucCatalogo.Dock = DockStyle.Fill
        Me.TabCatalogo.Controls.Add(ucCatalogo)

        udTimeout.Value = Catalogo.Timeout
        ' NumericUpDown.Value is Decimal, so the integer count is converted with CDec.
        udRegistros.Value = CDec(Catalogo.MaxNumRegistros)
        txtFiltroDb.Text = Catalogo.FiltroDatabases

        Dim ucPermisos As New Sydadex.UI.Repositorio.ucPermisos(Catalogo.Permisos)
        Me.PanelPermisos.Controls.Add(ucPermisos)

        ' Assigned through the property rather than the field, so txtPropietario shows the owner's
        ' name.
        Me.Propietario = Catalogo.Propietario

        ' Only the owner gets an explicitly enabled owner button and an editable permissions
        ' panel; other users get ButtonEnabled.Container instead.
        btnPropietario.Enabled = If(Catalogo.SoyPropietario, ButtonEnabled.True, ButtonEnabled.Container)
        Me.PanelPermisos.Enabled = Catalogo.SoyPropietario
        ucPermisos.Dock = DockStyle.Fill
        Me.TabPermisos.Visible = Not Catalogo.Repo.OcultarGestionUsuarios

        AdminParametros = New Sydadex.UI.Controles.BingoListAdmin(Catalogo.ParametrosCatalogo)
        AdminParametros.TextoBoton = "Nuevo parámetro"
        TabParametros.Controls.Add(AdminParametros)

        Me.chkEditorBiql.Checked = Catalogo.MostrarEditorBSQL
        ' The parameters tab is shown only when the repository has ActivarBeta set.
        Me.TabParametros.Visible = Catalogo.Repo.ActivarBeta

        Me.chkMostrarObjetosOcultos.Checked = Catalogo.MostrarTemporalmenteObjetosOcultos
        Me.txtFiltroTablas.Text = Catalogo.ExpressionTablasVisibles

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Friend Sub CargaTV(ByVal tv As TreeView, ByVal p As KryptonPanel)
        tv.Dock = DockStyle.Fill
        tv.BorderStyle = BorderStyle.Fixed3D
        p.Controls.Add(tv)
        tv.BringToFront()
        ' The icons come from the repository's UI object, cast to UIRepo.
        tv.ImageList = CType(Catalogo.Repo.UI, Sydadex.UI.Repositorio.UIRepo).ImageList16
    End Sub

    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        ' If the embedded tab rejects its input, none of this form's fields are copied, and False
        ' is returned.
        If Me.ucCatalogo.Aceptar Then
            ' CInt rounds the Decimal control value to the nearest integer, for example 30.6
            ' becomes 31.
            Catalogo.Timeout = CInt(udTimeout.Value)
            Catalogo.MaxNumRegistros = CInt(udRegistros.Value)
            Catalogo.Propietario = Me.Propietario
            Catalogo.MostrarEditorBSQL = Me.chkEditorBiql.Checked

            Catalogo.MostrarTemporalmenteObjetosOcultos = Me.chkMostrarObjetosOcultos.Checked
            Catalogo.ExpressionTablasVisibles = Me.txtFiltroTablas.Text
            Catalogo.FiltroDatabases = Me.txtFiltroDb.Text

            'Se vuelven a leer las bases de datos para cumplimentar el filtro de base de datos por catálogo
            Catalogo.Databases.LeerBasesDatos()
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar

    End Sub

    Private Sub btnPropietario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPropietario.Click
        Dim Selector As New Sydadex.UI.Comun.Seleccionador(TiposBase.Usuario)
        Selector.FijarTitulos("Propietario del catálogo", "Seleccione el usuario propietario de este catálogo")
        Selector.AdmitirCarpetas = False
        ' The current owner is passed to the selector. Propietario is replaced only when a user is
        ' chosen, and the catalog itself changes only in Aceptar.
        If Selector.Seleccionar(Catalogo.Repo.Usuarios, Propietario) Then
            Propietario = CType(Selector.ElementoSeleccionado, Sydadex.BI.Repositorio.Usuario)
        End If
    End Sub

    Public Property Propietario() As Sydadex.BI.Repositorio.Usuario
        Get
            Return _Propietario
        End Get
        Set(ByVal value As Sydadex.BI.Repositorio.Usuario)
            ' Keeps the text box in step with the field, so Nothing shows an empty name.
            _Propietario = value
            If value Is Nothing Then
                txtPropietario.Text = ""
            Else
                txtPropietario.Text = value.Nombre
            End If
        End Set
    End Property

    Dim _Propietario As Sydadex.BI.Repositorio.Usuario

    Private Sub frmCatalogo_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Creating a new parameter is handed to the UI object of the catalog's parameter collection.
    ''' </summary>
    Private Sub AdminParametros_NuevoElemento(sender As Object, e As Sydadex.BI.Core.SydadexEmptyEventArgs) Handles AdminParametros.NuevoElemento
        CType(Catalogo.ParametrosCatalogo.UI, UIParametrosCatalogo).NuevoParametro()
    End Sub
End Class
End Namespace
