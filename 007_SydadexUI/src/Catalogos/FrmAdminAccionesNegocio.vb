' Shows the business-action catalog as a tree and lets the user add actions or folders, either at
' the root or inside the folder implied by the current selection. The constructor builds the tree
' and takes the catalog's UI object as UIAcciones. It shows each creation button only if that
' object's permission check allows the matching creation method. CarpetaSeleccionada works out the
' target folder from AccionSeleccionada, and both click handlers use it. Root-level creation goes
' to UIAcciones, and nested creation goes to the folder's own UIAccion.
Option Explicit On


Namespace Catalogos
<UI.Comun.attBingoForm(BI.Core.TiposBase.Acciones, "Administrador de acciones de negocio", "Desde esta pantalla se puede modificar las las acciones existentes o crear nuevas acciones de negocio.")> _
Friend Class FrmAdminAccionesNegocio
    Implements UI.Comun.IBingoForm
    Private Acciones As BI.Catalogos.Acciones
    Private tv As UI.Controles.BingoTreeView
    Private UIAcciones As UIAcciones
    ''' <summary>
    ''' The null check runs before InitializeComponent, so no controls are built for a form with no
    ''' catalog.
    ''' </summary>
    Public Sub New(ByVal u As Sydadex.BI.Catalogos.Acciones)
        If u Is Nothing Then
            Throw New ArgumentNullException("u")
        End If

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Acciones = u

        tv = New UI.Controles.BingoTreeView(u, BI.Core.TiposBase.Accion)
        tv.Dock = DockStyle.Fill
        tv.AllowDrop = True
        tv.ExpandAll()
        Me.KryptonHeaderGroup1.Panel.Controls.Add(tv)
        ' CType throws if the catalog's UI object is not a UIAcciones, and both permission checks
        ' below depend on this object.
        Me.UIAcciones = CType(u.UI, UIAcciones)
        Me.btnNuevoAccion.Visible = Me.UIAcciones.AutoAcciones.TengoPermiso(AddressOf Me.UIAcciones.NuevaAccion)
        Me.bynNuevoGrupo.Visible = Me.UIAcciones.AutoAcciones.TengoPermiso(AddressOf Me.UIAcciones.NuevaCarpeta)
    End Sub

    Public Function AccionSeleccionada() As BI.Catalogos.Accion
        If tv.ElementoSeleccionado IsNot Nothing AndAlso TypeOf tv.ElementoSeleccionado Is BI.Catalogos.Accion Then
            Return CType(tv.ElementoSeleccionado, BI.Catalogos.Accion)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' A selected folder is returned as it is. A selected plain action yields its parent, unless
    ''' that parent is the root catalog. No selection, or an action at root level, yields Nothing,
    ''' which the click handlers treat as the root.
    ''' </summary>
    Public Function CarpetaSeleccionada() As BI.Catalogos.Accion
        Dim n As BI.Catalogos.Accion = AccionSeleccionada()
        If n Is Nothing Then
            Return Nothing
        ElseIf n.EsCarpeta Then
            Return n
        Else
            If n.Padre() Is Acciones Then
                Return Nothing
            Else
                Return CType(n.Padre(), BI.Catalogos.Accion)
            End If

        End If
    End Function

    ''' <summary>
    ''' Nothing needs to be committed here, so accepting always succeeds and Cancelar does nothing.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements UI.Comun.IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements UI.Comun.IBingoForm.Cancelar
    End Sub

    Private Sub btnNuevoUsuario_Click(sender As Object, e As EventArgs) Handles btnNuevoAccion.Click
        If CarpetaSeleccionada() Is Nothing Then
            Me.UIAcciones.NuevaAccion()
        Else
            DirectCast(CarpetaSeleccionada().UI, UIAccion).NuevoAccion()
        End If
    End Sub

    Private Sub bynNuevoGrupo_Click(sender As Object, e As EventArgs) Handles bynNuevoGrupo.Click
        If CarpetaSeleccionada() Is Nothing Then
            Me.UIAcciones.NuevaCarpeta()
        Else
            DirectCast(CarpetaSeleccionada().UI, UIAccion).NuevaCarpeta()
        End If
    End Sub
End Class
End Namespace
