' Edits one AccionPanel: its catalog, an action from that catalog, whether it runs before, as or
' after the action, and its parameter values. Load copies the panel's values into three properties
' whose setters keep the text boxes, radio buttons and parameter editors in step. The action
' setter also writes the catalog and action onto the panel straight away. Aceptar writes the type
' back and has each parameter editor save itself.
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Aplicaciones
<attBingoForm(TiposBase.AccionPanel, "Propiedades de acción", "Establezca las características de esta acción de negocio.")> _
Friend Class FrmAccionPanel
    Implements Comun.IBingoForm

    Private AccionPanel As AccionPanel

    Public Sub New(ByVal panel As AccionPanel)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        AccionPanel = panel
    End Sub
    ''' <summary>
    ''' Order matters. The catalog goes first because changing it clears any chosen action. The type
    ''' goes last, so its setter resets the constant-only flag on the editors that the action setter
    ''' just built from whichever radio button was checked.
    ''' </summary>
    Private Sub frmAccionPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AccionPanel.LimpiarParametros()
        CatalogoAccion = AccionPanel.Catalogo
        Accion = AccionPanel.Accion
        TipoAccionPanel = AccionPanel.TipoAccion

    End Sub
    ''' <summary>
    ''' Catalog and action are already on the panel from the action setter and are written again
    ''' here. Always returns True, so the dialog never refuses to close.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        AccionPanel.Catalogo = CatalogoAccion
        AccionPanel.Accion = Accion
        AccionPanel.TipoAccion = TipoAccionPanel
        For Each ctrl As ucConfigParametro In gbParametros.Panel.Controls
            ctrl.Guardar()
        Next
        Return True
    End Function
    Dim _CatalogoAccion As Catalogo
    Public Property CatalogoAccion As Catalogo
        Get
            Return _CatalogoAccion
        End Get
        Set(value As Catalogo)
            If value Is Nothing Then txtCatalogoAccion.Text = "" Else txtCatalogoAccion.Text = value.Nombre
            ' A different catalog clears the selected action through the property, which also
            ' empties the parameter editors; this runs before the new catalog is stored.
            If Not _CatalogoAccion Is value And Not Accion Is Nothing Then
                Accion = Nothing
            End If

            _CatalogoAccion = value
            ' Actions are picked from the catalog's list, so the action box works only while a
            ' catalog is set.
            txtAccion.Enabled = Not value Is Nothing
        End Set
    End Property
    Dim _Accion As Sydadex.BI.Catalogos.Accion
    Public Property Accion As Sydadex.BI.Catalogos.Accion
        Get
            Return _Accion
        End Get
        Set(value As Sydadex.BI.Catalogos.Accion)
            gbParametros.Panel.Controls.Clear()
            _Accion = value
            ' The panel gets the new catalog and action before ParametrosAccionPanel is read
            ' below, so the editors are built from the updated panel.
            AccionPanel.Catalogo = CatalogoAccion
            AccionPanel.Accion = Accion
            If value Is Nothing Then
                txtAccion.Text = ""
            Else
                txtAccion.Text = value.Nombre


                ' Parameters are walked in reverse order, with one editor per parameter; an editor
                ' is constant-only unless the panel type is Accion.
                For Each parm In AccionPanel.ParametrosAccionPanel.Reverse
                    Dim nuevo As New ucConfigParametro(parm)
                    nuevo.SoloContante = (TipoAccionPanel <> TiposAccionPanel.Accion)
                    gbParametros.Panel.Controls.Add(nuevo)
                Next
            End If

        End Set
    End Property

    Public Property TipoAccionPanel As TiposAccionPanel
        Get
            ' Post-action takes precedence over pre-action, and with neither checked the type is
            ' Accion.
            If RadioPostaccion.Checked Then
                Return TiposAccionPanel.Posaccion
            Else
                If RadioPreaccion.Checked Then
                    Return TiposAccionPanel.Preaccion
                Else
                    Return TiposAccionPanel.Accion
                End If

            End If
        End Get
        Set(value As TiposAccionPanel)
            ' Checking a radio button raises its CheckedChanged handler, which calls this setter
            ' again with the same value; the button is already checked by then, so the second call
            ' raises no further event.
            Select Case value
                Case TiposAccionPanel.Accion
                    RadioAccion.Checked = True
                Case TiposAccionPanel.Posaccion
                    RadioPostaccion.Checked = True
                Case TiposAccionPanel.Preaccion
                    RadioPreaccion.Checked = True

            End Select
            For Each ctrl As ucConfigParametro In gbParametros.Panel.Controls
                ' True for every type but Accion. Controls added by a later
                ' action change get this flag from the current type when they are created.
                ctrl.SoloContante = (value <> TiposAccionPanel.Accion)
            Next

        End Set
    End Property


    Private Sub btnCatalogo_Click(sender As Object, e As EventArgs) Handles btnCatalogo.Click
        Dim selec As New Seleccionador(TiposBase.Catalogo)
        selec.FijarTitulos("Seleccione un catálogo")
        If selec.SeleccionarDeLista(AccionPanel.Repo.Catalogos, CatalogoAccion) Then
            CatalogoAccion = selec.ElementoSeleccionado


        End If
    End Sub

    Private Sub btnAccion_Click(sender As Object, e As EventArgs) Handles btnAccion.Click
        ' Holding Ctrl while an action is chosen opens that action's properties instead of picking
        ' a new one.
        If My.Computer.Keyboard.CtrlKeyDown And Accion IsNot Nothing Then
            Dim uiAccion As Catalogos.UIAccion = CType(Accion.UI, Catalogos.UIAccion)
            If uiAccion.TengoPermiso(AddressOf uiAccion.AbrirPropiedades) Then
                uiAccion.AbrirPropiedades()
            End If
        Else
            Dim selec As New Seleccionador(TiposBase.Accion)

            selec.PermitirDragDrop = True
            selec.FijarTitulos("Seleccione un catálogo")
            selec.AdmitirCarpetas = False
            ' Only the current catalog's actions are offered, and folders cannot be picked.
            If selec.Seleccionar(CatalogoAccion.Acciones, Accion) Then
                Accion = selec.ElementoSeleccionado
            End If
        End If
    End Sub

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    ''' <summary>
    ''' Each handler acts only when its button becomes checked, so the unchecking event from the
    ''' previously selected button is ignored.
    ''' </summary>
    Private Sub RadioPreaccion_CheckedChanged(sender As Object, e As EventArgs) Handles RadioPreaccion.CheckedChanged
        If RadioPreaccion.Checked Then TipoAccionPanel = TiposAccionPanel.Preaccion
    End Sub

    Private Sub RadioAccion_CheckedChanged(sender As Object, e As EventArgs) Handles RadioAccion.CheckedChanged
        If RadioAccion.Checked Then TipoAccionPanel = TiposAccionPanel.Accion
    End Sub

    Private Sub RadioPostaccion_CheckedChanged(sender As Object, e As EventArgs) Handles RadioPostaccion.CheckedChanged
        If RadioPostaccion.Checked Then TipoAccionPanel = TiposAccionPanel.Posaccion

    End Sub
End Class
End Namespace
