' A WinForms user control that edits one cube catalog. The constructor loads the catalog's name,
' origin, owner, permissions, storage location, timeout and row limit into the controls. Aceptar
' checks for a name and an origin and then copies the values back. The origin is the exception:
' choosing one writes it to the catalog straight away and clears the cube's objects, even before
' Aceptar. Every member reads the Catalogo field, so it must be set before any property setter
' runs. Option Strict Off lets the selector results and control values convert implicitly on
' assignment.
Option Strict Off
#Region "Imports"
Imports Sydadex.BI.Catalogos
Imports Sydadex.UI.Controles
Imports Sydadex.UI.Consultas.FrmVerSql
Imports Sydadex.UI.Comun.Seleccionador
#End Region

Namespace Catalogos
''' <summary>
''' Editing panel for a cube catalog. Aceptar copies name, origin, owner, location, timeout and row limit
''' back to the catalog. Choosing an origin writes it through at once.
''' </summary>
<Comun.attBingoForm(BI.Core.TiposBase.Catalogo, "Cubo", "Un cubo de Sydadex Classic es una estrucutra de datos (catálogo) que se almacena en memoria y ofrece al usuario una visión natural de sus datos de negocio y unos rápidos tiempos de respuesta.")> _
Friend Class FrmCubo : Inherits UserControl : Implements Comun.IBingoForm

#Region "Controles de usuario"
    ''' <summary>
    ''' The catalog being edited, set once in the constructor. The CatalogoOrigen and UbicacionCubo
    ''' setters dereference it, so it must not be Nothing when they run.
    ''' </summary>
    Private Catalogo As BI.Catalogos.Catalogo
    ''' <summary>
    ''' tvOrigen shows the origin catalog's objects and tvCatalogo shows the cube's own objects.
    ''' Only tvCatalogo accepts drops.
    ''' </summary>
    Private tvOrigen As New BingoTreeView(BI.Core.TiposBase.Objeto)
    Private tvCatalogo As New BingoTreeView(BI.Core.TiposBase.Objeto)
#End Region

#Region "Constructor"
    Public Sub New(ByVal c As Catalogo)
        ' The null check runs before InitializeComponent, so no controls are built for a missing
        ' catalog.
        If c Is Nothing Then Throw New ArgumentNullException("c")

        Me.InitializeComponent()
        Me.KryptonHeaderGroup1.Panel.Controls.Add(tvOrigen)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(tvCatalogo)
        tvOrigen.Dock = DockStyle.Fill
        tvCatalogo.Dock = DockStyle.Fill

        ' This must come before the CatalogoOrigen assignment below. That setter compares against
        ' Catalogo and writes to it.
        Me.Catalogo = c
        txtNombre.Text = c.Nombre
        ' Assigning through the property fills the text box and the origin tree. It also writes
        ' the value back to the catalog it was read from.
        Me.CatalogoOrigen = c.CatalogoOrigen
        tvCatalogo.ElementoPadre = Catalogo.Objetos
        tvCatalogo.AllowDrop = True
        ' The link is shown only when a last run exists. The click handler checks again before
        ' using it.
        Me.lnkUltimoLog.Visible = Me.Catalogo.TareaUltimaEjecucionCubo IsNot Nothing

        'Permisos
        Dim ucPermisos As New Repositorio.ucPermisos(Catalogo.Permisos)
        Me.PanelPermisos.Controls.Add(ucPermisos)
        Me.Propietario = Catalogo.Propietario
        ' The Krypton button takes a ButtonEnabled value rather than a Boolean, so the ownership
        ' flag is mapped to one.
        Me.btnPropietario.Enabled = If(Catalogo.SoyPropietario, ComponentFactory.Krypton.Toolkit.ButtonEnabled.True, ComponentFactory.Krypton.Toolkit.ButtonEnabled.False)
        Me.chkElementoSeguro.Enabled = Catalogo.SoyPropietario
        Me.PanelPermisos.Enabled = Catalogo.SoyPropietario

        ucPermisos.Dock = DockStyle.Fill
        ' With no connected user, the permissions tab is hidden.
        If Catalogo.Repo.UsuarioConectado() Is Nothing Then Me.TabPermisos.Visible = False

        ' Checking a radio here fires its CheckedChanged handler, which reassigns this property.
        ' The loop stops because re-checking a radio that is already checked raises no further
        ' event.
        Me.UbicacionCubo = Catalogo.UbicacionCubo
        If Catalogo.Repo.EsLocal() Then
            Me.RadioSolucion.Text = "En la solución (.bi)"
        Else
            Me.RadioSolucion.Text = "En el servidor"
        End If
        Me.udTimeout.Value = Catalogo.Timeout
        Me.udRegistros.Value = Catalogo.MaxNumRegistros
        ' Disabling does not uncheck the radio. A stored EnSolucion location stays selected.
        If Me.Catalogo.Repo.NoGuardarCubosServidor Then Me.RadioSolucion.Enabled = False

    End Sub
#End Region

#Region "Propiedades"
    Private _CatalogoOrigen As Catalogo
    Public Property CatalogoOrigen() As Catalogo
        Get
            Return _CatalogoOrigen
        End Get
        Set(ByVal value As Catalogo)
            ' Choosing the cube as its own origin is treated as no origin, so the cube can never
            ' feed itself.
            If value Is Catalogo Then value = Nothing
            _CatalogoOrigen = value
            ' Clearing only resets the display. The catalog's stored origin is changed only for a
            ' non-Nothing value.
            If value Is Nothing Then
                txtCatalogoOrigen.Text = ""
                tvOrigen.ElementoPadre = Nothing
            Else
                txtCatalogoOrigen.Text = value.Nombre
                tvOrigen.ElementoPadre = value.Objetos

                ' The write-through happens before Aceptar, so Cancelar does not undo an origin
                ' change.
                Catalogo.CatalogoOrigen = value
            End If
        End Set
    End Property
#End Region

#Region "IBingoForm"

    ''' <summary>
    ''' On an empty name or a missing origin this returns False and writes nothing. Otherwise it
    ''' copies every field and returns True.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        If txtNombre.Text = "" Then
            Comun.Box.MensajeExclamativo("Debe establecer un nombre para este cubo")
            Return False
        ElseIf Me.CatalogoOrigen Is Nothing Then
            Comun.Box.MensajeExclamativo("Debe seleccionar un CATÁLOGO DE ORIGEN para este cubo")
            Return False
        Else
            Catalogo.Nombre = txtNombre.Text
            ' This reassigns the origin the setter already wrote. Doing so keeps every field's
            ' copy back in one place.
            Catalogo.CatalogoOrigen = CatalogoOrigen
            Catalogo.Propietario = Me.Propietario
            Catalogo.UbicacionCubo = Me.UbicacionCubo
            ' The control values go into the catalog through implicit conversion, which Option
            ' Strict Off allows.
            Catalogo.Timeout = udTimeout.Value
            Catalogo.MaxNumRegistros = udRegistros.Value
            Return True
        End If
    End Function
    ''' <summary>
    ''' Nothing is rolled back here. An origin already written, or objects already cleared by
    ''' btnCatalogoOrigen_Click, stay as they are.
    ''' </summary>
    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar
    End Sub

#End Region

#Region "Interfaz de usuario"
    ''' <summary>
    ''' A selection is applied only if the selector returns True and the item is not Nothing, not
    ''' the current origin and not the cube itself.
    ''' </summary>
    Private Sub btnCatalogoOrigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCatalogoOrigen.Click
        Dim sel As New Comun.Seleccionador(BI.Core.TiposBase.Catalogo)
        sel.FijarTitulos("Catálogo", "Seleccione un catálogo de la lista")
        If sel.SeleccionarDeLista(Catalogo.Repo.Catalogos, Me.CatalogoOrigen) AndAlso _
            sel.ElementoSeleccionado IsNot Nothing AndAlso sel.ElementoSeleccionado IsNot Me.CatalogoOrigen AndAlso _
            sel.ElementoSeleccionado IsNot Catalogo Then
            Me.CatalogoOrigen = sel.ElementoSeleccionado
            ' The cube's own objects are removed, so tvCatalogo starts empty for the new origin.
            Catalogo.Objetos.EliminaHijos()
        End If
    End Sub

    Private Sub lnkUltimoLog_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUltimoLog.LinkClicked
        If Catalogo.TareaUltimaEjecucionCubo IsNot Nothing Then
            ' A last run with no query task gets an information message. Otherwise its SQL viewer
            ' opens and is disposed by Using once Abrir returns.
            If Catalogo.TareaUltimaEjecucionCubo.TareaQuery Is Nothing Then
                Comun.Box.MensajeInfo("Este cubo se ejecutó en una sesión anterior. No es posible consultar su log de ejecución.")
            Else
                Using frmSql As New Consultas.FrmVerSql(Catalogo.TareaUltimaEjecucionCubo.TareaQuery)
                    Comun.FrmBasico.Abrir(frmSql)
                End Using
            End If
        End If
    End Sub

    'Propietario del objeto
    Private _Propietario As BI.Repositorio.Usuario
    ''' <summary>
    ''' Unlike the origin, the owner is held locally. It reaches the catalog only in Aceptar.
    ''' </summary>
    Public Property Propietario() As BI.Repositorio.Usuario
        Get
            Return _Propietario
        End Get
        Set(ByVal value As BI.Repositorio.Usuario)
            _Propietario = value
            If value Is Nothing Then
                Me.txtPropietario.Text = ""
            Else : Me.txtPropietario.Text = value.Nombre
            End If
        End Set
    End Property

#Region "Ubicacion"

    Public Property UbicacionCubo() As TiposUbicacionCubo
        Get
            ' The order of checks sets precedence: Isolated, then Solucion. When neither radio is
            ' checked, NoGuardar is returned.
            If RadioIsolated.Checked Then Return BI.Catalogos.TiposUbicacionCubo.EnIsoStore
            If RadioSolucion.Checked Then Return BI.Catalogos.TiposUbicacionCubo.EnSolucion
            Return BI.Catalogos.TiposUbicacionCubo.NoGuardar
        End Get
        Set(ByVal value As TiposUbicacionCubo)
            ' The setter checks the matching radio and sets the explanation text. Any value other
            ' than EnIsoStore or EnSolucion selects NoGuardar.
            Dim s As String
            If value = TiposUbicacionCubo.EnIsoStore Then
                RadioIsolated.Checked = True
                s = "El cubo se guardará en un espacio privado de su equipo " & _
                    "(Isolated Storage). Si se conecta otro usuario o se conecta desde otro equipo " & _
                    "será necesario generar el cubo de nuevo."
            ElseIf value = BI.Catalogos.TiposUbicacionCubo.EnSolucion Then
                RadioSolucion.Checked = True
                ' For EnSolucion the text depends on the repository: a local one stores the cube
                ' in the solution file, otherwise it goes to the server.
                If Catalogo.Repo.EsLocal Then
                    s = "El cubo se guardará en el propio archivo de la solución. La información " & _
                        "del cubo estará disponible la próxima vez (incluso si se abre la solución " & _
                        "desde otro equipo o si la base de datos no está disponible)."
                Else
                    s = "El cubo se guardará en el repositorio de Sydadex Classic del servidor. " & _
                        "La información del cubo estará disponible para cualquier usuario que se abra la solución."
                End If
            Else
                RadioNoGuardar.Checked = True
                s = "El cubo no se guardará en ninguna ubicación persistente (solo en memoria)." & _
                    " Se deberá generar el cubo de nuevo la próxima vez que se conecte a Bingo Análisis."
            End If
            Me.txtInfo.Text = s
        End Set
    End Property

    Private Sub RadioNoGuardar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioNoGuardar.CheckedChanged
        ' Reassigning the property to itself refreshes txtInfo to match the radio the user just
        ' changed. The same applies to the two handlers below.
        Me.UbicacionCubo = Me.UbicacionCubo
    End Sub

    Private Sub RadioIsolated_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioIsolated.CheckedChanged
        Me.UbicacionCubo = Me.UbicacionCubo
    End Sub

    Private Sub RadioSolucion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioSolucion.CheckedChanged
        Me.UbicacionCubo = Me.UbicacionCubo
    End Sub

#End Region

    Private Sub btnPropietario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropietario.Click
        Dim sel As New Comun.Seleccionador(BI.Core.TiposBase.Usuario)
        sel.FijarTitulos("Propietario del cubo", "Seleccione el usuario propietario de este cubo")
        ' Folders are not accepted, so only a user can be picked as owner.
        sel.AdmitirCarpetas = False
        If sel.Seleccionar(Catalogo.Repo.Usuarios, Propietario) Then
            ' If the selector returns True with no element, the setter clears the owner text.
            Propietario = sel.ElementoSeleccionado
        End If
    End Sub

    Private Sub btnVerSql_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerSql.Click
        ' Without a cube query, a message is shown instead of a viewer.
        Dim consulta As BI.Consultas.Consulta = Catalogo.ConsultaCubo
        If consulta IsNot Nothing Then
            ' Each click builds a fresh query task from the cube's query and passes it to the SQL
            ' viewer, which is disposed after Abrir returns.
            Dim tarea As BI.Consultas.TareaQuery = consulta.NuevaTareaQuery
            Using frmSql As New Consultas.FrmVerSql(tarea)
                Comun.FrmBasico.Abrir(frmSql, consulta)
            End Using
        Else
            Comun.Box.MensajeInfo("El cubo no está correctamente definido")
        End If
    End Sub
#End Region

End Class
End Namespace
