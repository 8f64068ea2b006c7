' Edits an Aplicacion through a tabbed page. The constructor copies the object's values into
' controls and into child editors for the general tab, permissions and add-ins. Edits stay in the
' page until Aceptar runs. Aceptar lets the general tab accept first and only then writes
' templates, limits, owner, combo choices and check boxes back to the Aplicacion. The button
' handlers open selectors and pass each choice through the same properties the constructor uses,
' so the setters' type rules and text-box updates apply in both paths.
Imports Sydadex.UI.Controles
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core

Namespace Aplicaciones
<attBingoForm(TiposBase.Aplicacion, "Propiedades de aplicación", "Establezca la propiedades principales de esta aplicación.", Windows.Forms.FormBorderStyle.FixedSingle)> _
Friend Class FrmAplicacion
    Inherits UserControl
    Implements IBingoForm

    ''' <summary>
    ''' The object being edited. This page writes to it only in Aceptar.
    ''' </summary>
    Private Aplicacion As Aplicacion
    ''' <summary>
    ''' Editor for the general tab, built over the same Aplicacion. Its Aceptar result decides
    ''' whether this page saves anything.
    ''' </summary>
    Private ucTabAplicacion As FrmTabAplicacion
    Private CubosListBox As BingoListBox
    ''' <summary>
    ''' Declared WithEvents so that btnNuevoComplemento_Click can handle its NuevoElemento event.
    ''' </summary>
    Private WithEvents AdminComplementos As BingoListAdmin

    Public Sub New(ByVal a As Aplicacion)

        ' Llamada necesaria para el diseñador
        InitializeComponent()
        Aplicacion = a

        ucTabAplicacion = New FrmTabAplicacion(a)
        ucTabAplicacion.Dock = DockStyle.Fill
        TabGeneral.Controls.Add(ucTabAplicacion)

        ' These values go through the properties rather than the fields so that the setters fill
        ' the text boxes. A stored template whose presentation type does not match is rejected, so
        ' the field stays Nothing and Aceptar later writes Nothing back for it.
        Me.PlantillaGrafico = Aplicacion.PlantillaGrafico
        Me.PlantillaVelocimetro = Aplicacion.PlantillaMedidor
        Me.PlantillaTabla = Aplicacion.PlantillaTabla

        udConcurrentes.Value = Aplicacion.MaxConcurrentes
        udTimeout.Value = Aplicacion.Timeout
        udRegistros.Value = Aplicacion.MaxNumRegistros
        ' Goes through the property so that txtPropietario shows the owner's Nombre, or stays
        ' empty when there is no owner.
        Me.Propietario = Aplicacion.Propietario

        Dim Permisos As New Repositorio.ucPermisos(Aplicacion.Permisos)
        PanelPermisos.Controls.Add(Permisos)
        Permisos.Dock = DockStyle.Fill
        ' Only the owner may edit permissions, open report permissions or change the owner.
        ' Non-owners see these controls disabled.
        PanelPermisos.Enabled = Aplicacion.SoyPropietario()
        btnPermisosInformes.Enabled = Aplicacion.SoyPropietario
        btnPropietario.Enabled = IIf(Aplicacion.SoyPropietario, ComponentFactory.Krypton.Toolkit.ButtonEnabled.Container, ComponentFactory.Krypton.Toolkit.ButtonEnabled.False)

        ' Each combo is filled with the enum's items and the current value is preselected. Aceptar
        ' reads the selection back as an EnumItem and takes its Valor.
        Box.CargarComboEnum(cboTipoCabecera, GetType(TiposCabecera), Aplicacion.TipoCabeceras)
        Box.CargarComboEnum(cboPaletaColores, GetType(TipoPaletasColores), Aplicacion.PaletaColores)

        ' The templates tab is removed outright when the repository has ActivarBeta off. The
        ' permissions tab below is only hidden.
        If Aplicacion.Repo.ActivarBeta = False Then TabControl1.Pages.Remove(TabPlantillas)
        TabPermiso.Visible = Not Aplicacion.Repo.OcultarGestionUsuarios



        ' Wraps the list box and feeds it the application's Catalogos.
        Me.CubosListBox = New BingoListBox(KryptonListBox1)
        Me.CubosListBox.ElementoPadre = Aplicacion.Catalogos

        'Info del Datainput
        chkMostrarDatainput.Checked = Aplicacion.MostrarDatainput
        chkSeleccionarOrigen.Checked = Aplicacion.PreguntarOrigenDatos

        ' The add-ins editor works on Complementos directly. Aceptar writes none of its values
        ' back.
        Me.AdminComplementos = New UI.Controles.BingoListAdmin(Aplicacion.Complementos)
        Me.AdminComplementos.TextoAyuda = "Los complementos permiten incluir opciones personalizadas en el menú 'Herramientas', y de esta forma complementar las aplicaciones de Bingo con nuevas funcionalidades."
        Me.AdminComplementos.TextoBoton = "Nuevo complemento"
        Me.tabComplementos.Controls.Add(Me.AdminComplementos)

    End Sub

    ''' <summary>
    ''' Returns False and changes nothing on the Aplicacion if the general tab refuses. When that
    ''' tab accepts, every field from this page is copied and the result is True.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Dim b As Boolean = False
        If ucTabAplicacion.Aceptar Then

            Aplicacion.PlantillaGrafico = PlantillaGrafico
            Aplicacion.PlantillaMedidor = PlantillaVelocimetro
            Aplicacion.PlantillaTabla = PlantillaTabla
            Aplicacion.MaxConcurrentes = udConcurrentes.Value
            Aplicacion.Timeout = udTimeout.Value
            Aplicacion.MaxNumRegistros = udRegistros.Value
            Aplicacion.Propietario = Propietario
            ' Each combo needs a selected item. With no selection, DirectCast yields Nothing and
            ' reading Valor throws.
            Aplicacion.TipoCabeceras = DirectCast(cboTipoCabecera.SelectedItem, Sydadex.Framework.Reflection.EnumItem).Valor
            Aplicacion.PaletaColores = DirectCast(cboPaletaColores.SelectedItem, Sydadex.Framework.Reflection.EnumItem).Valor
            Aplicacion.MostrarDatainput = chkMostrarDatainput.Checked
            Aplicacion.PreguntarOrigenDatos = chkSeleccionarOrigen.Checked
            b = True
        Else
            b = False
        End If
        Return b
    End Function

    Private _Propietario As Usuario
    Public Property Propietario() As BI.Repositorio.Usuario
        Get
            Return _Propietario
        End Get
        Set(ByVal value As BI.Repositorio.Usuario)
            ' Keeps the field and the text box in step. Nothing clears the text.
            _Propietario = value
            If value Is Nothing Then
                Me.txtPropietario.Text = ""
            Else
                txtPropietario.Text = value.Nombre
            End If
        End Set
    End Property

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Private _PlantillaTabla As Plantilla
    Public Property PlantillaTabla() As BI.Recursos.Plantilla
        Get
            Return _PlantillaTabla
        End Get
        Set(ByVal value As BI.Recursos.Plantilla)
            ' Nothing is always accepted and clears the text. Any other template is stored only
            ' when its TipoPresentacion is Tabla; otherwise the previous value stays and no
            ' message is shown. For example, assigning a Grafico template while a Tabla one is
            ' stored leaves the Tabla one in place.
            If value Is Nothing Then
                _PlantillaTabla = value
                txtPlantillaTablas.Text = ""
            Else
                If value.TipoPresentacion() = TiposPresentacion.Tabla Then
                    _PlantillaTabla = value
                    txtPlantillaTablas.Text = value.Nombre
                End If
            End If
        End Set
    End Property

    Private _PlantillaGrafico As Plantilla
    Public Property PlantillaGrafico() As BI.Recursos.Plantilla
        Get
            Return _PlantillaGrafico
        End Get
        Set(ByVal value As BI.Recursos.Plantilla)
            ' Same rule as PlantillaTabla, keyed on TiposPresentacion.Grafico.
            If value Is Nothing Then
                _PlantillaGrafico = value
                txtPlantillaGraficos.Text = ""
            Else
                If value.TipoPresentacion() = TiposPresentacion.Grafico Then
                    _PlantillaGrafico = value
                    txtPlantillaGraficos.Text = value.Nombre
                End If
            End If
        End Set
    End Property

    Private _PlantillaVelocimetro As Plantilla
    Public Property PlantillaVelocimetro() As BI.Recursos.Plantilla
        Get
            Return _PlantillaVelocimetro
        End Get
        Set(ByVal value As BI.Recursos.Plantilla)
            ' Same rule as PlantillaTabla, keyed on TiposPresentacion.Medidor.
            If value Is Nothing Then
                _PlantillaVelocimetro = value
                txtPlantillaVelocimetro.Text = ""
            Else
                If value.TipoPresentacion() = TiposPresentacion.Medidor Then
                    _PlantillaVelocimetro = value
                    txtPlantillaVelocimetro.Text = value.Nombre
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fills the selector with repository templates and application templates and preselects the
    ''' current one. If the dialog is cancelled, nothing changes.
    ''' </summary>
    Private Sub btnPlantillaTabla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlantillaTabla.Click
        Using sel As New Comun.FrmSeleccionar(TiposBase.Plantyilla)
            sel.tv.NuevoHijo(Aplicacion.Repo.Plantillas())
            sel.tv.NuevoHijo(Aplicacion.Plantillas)
            sel.ElementoSeleccionado = PlantillaTabla
            If sel.Abrir("Plantilla", "Seleccione una plantilla de la lista") Then
                ' A non-folder item of type Plantyilla goes on to the presentation check. A
                ' folder, another type or no selection falls to the Else and clears the template.
                If Not sel.ElementoSeleccionado Is Nothing AndAlso sel.ElementoSeleccionado.Tipo = TiposBase.Plantyilla AndAlso Not sel.ElementoSeleccionado.EsCarpeta Then
                    Dim p As Plantilla = DirectCast(sel.ElementoSeleccionado, Plantilla)
                    ' The check is repeated here so the user gets a warning; the setter alone
                    ' would silently keep the old value.
                    If p.TipoPresentacion() = TiposPresentacion.Tabla Then
                        PlantillaTabla = p
                    Else
                        Box.MensajeExclamativo("Debe seleccionar una plantilla de tablas.")
                    End If
                Else : PlantillaTabla = Nothing
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Same flow as btnPlantillaTabla_Click, but only templates of type Grafico are accepted.
    ''' </summary>
    Private Sub btnPlantillaGrafico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlantillaGrafico.Click
        Using sel As New Comun.FrmSeleccionar(TiposBase.Plantyilla)
            sel.tv.NuevoHijo(Aplicacion.Repo.Plantillas())
            sel.tv.NuevoHijo(Aplicacion.Plantillas)
            sel.ElementoSeleccionado = PlantillaGrafico
            If sel.Abrir("Plantilla", "Seleccione una plantilla de la lista") Then
                If Not sel.ElementoSeleccionado Is Nothing AndAlso sel.ElementoSeleccionado.Tipo = TiposBase.Plantyilla AndAlso Not sel.ElementoSeleccionado.EsCarpeta Then
                    Dim p As Plantilla = DirectCast(sel.ElementoSeleccionado, Plantilla)
                    If p.TipoPresentacion() = TiposPresentacion.Grafico Then
                        PlantillaGrafico = p
                    Else
                        Box.MensajeExclamativo("Debe seleccionar una plantilla de gráficos.")
                    End If
                Else : PlantillaGrafico = Nothing
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Same flow as btnPlantillaTabla_Click, but only templates of type Medidor are accepted.
    ''' </summary>
    Private Sub btnPlantillaVelocimetro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlantillaVelocimetro.Click
        Using sel As New Comun.FrmSeleccionar(TiposBase.Plantyilla)
            sel.tv.NuevoHijo(Aplicacion.Repo.Plantillas())
            sel.tv.NuevoHijo(Aplicacion.Plantillas)
            sel.ElementoSeleccionado = PlantillaVelocimetro
            If sel.Abrir("Plantilla", "Seleccione una platilla de la lista") Then
                If Not sel.ElementoSeleccionado Is Nothing AndAlso sel.ElementoSeleccionado.Tipo = TiposBase.Plantyilla AndAlso Not sel.ElementoSeleccionado.EsCarpeta Then
                    Dim p As Plantilla = DirectCast(sel.ElementoSeleccionado, Plantilla)
                    If p.TipoPresentacion() = TiposPresentacion.Medidor Then
                        PlantillaVelocimetro = p
                    Else
                        Box.MensajeExclamativo("Debe seleccionar una plantilla de velocímetros.")
                    End If
                Else : PlantillaVelocimetro = Nothing
                End If
            End If
        End Using
    End Sub

    Private Sub TabAvanzado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabAvanzado.Click

    End Sub

    ''' <summary>
    ''' Offers the repository's users with folders excluded and preselects the current owner. The
    ''' owner changes only when Seleccionar returns True.
    ''' </summary>
    Private Sub btnPropietario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPropietario.Click

        Dim sel As New Comun.Seleccionador(TiposBase.Usuario)
        sel.FijarTitulos("Propietario aplicación", "Seleccione el usuario propietario de esta aplicación")
        sel.AdmitirCarpetas = False
        If sel.Seleccionar(Aplicacion.Repo.Usuarios(), Me.Propietario) Then
            ' Assigning through the property also refreshes txtPropietario.
            Me.Propietario = sel.ElementoSeleccionado
        End If

    End Sub

    ''' <summary>
    ''' Runs when the add-ins list asks for a new element, not on a button click. It requires
    ''' Complementos.UI to be a UIComplementos, or DirectCast throws.
    ''' </summary>
    Private Sub btnNuevoComplemento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdminComplementos.NuevoElemento
        DirectCast(Aplicacion.Complementos.UI, UIComplementos).NuevoComplemento()
    End Sub

    ''' <summary>
    ''' Opens the reports selector with hidden reports included, so every report's permissions can
    ''' be reached. The selection result is ignored; permission changes happen inside the selector.
    ''' </summary>
    Private Sub btnPermisosInformes_Click(sender As Object, e As EventArgs) Handles btnPermisosInformes.Click

        Dim sel As New Comun.Seleccionador(TiposBase.Informe)
        sel.MostrarOcultos = True
        sel.FijarTitulos("Administración informes", "Acceda a las propiedades de cada informe para administrar sus permisos.")
        sel.Seleccionar(Aplicacion.Informes)

    End Sub
End Class
End Namespace
