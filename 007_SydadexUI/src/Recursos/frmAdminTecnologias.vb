' Shows a list of technologies and, beside it, the servers (connections) of the selected
' technology, each through a BingoListBox wrapper. It has two modes. In admin mode, double-clicks
' open the item's properties, and the new-item buttons appear only where AutoAcciones.TengoPermiso
' allows. In selector mode, double-clicking a server picks it and triggers the parent form's
' accept. Any change of technology goes through the ServidorSeleccionado setter, which rebinds the
' server list and decides whether the new-connection button shows.
Imports ComponentFactory.Krypton.Toolkit
Imports Sydadex.UI.Controles
Imports Sydadex.BI.Recursos
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Core
Imports Sydadex.Framework.General


Namespace Recursos
<attBingoForm(TiposBase.Conexion, "Administrador de tecnologías", "Desde el administrador de tecnologías se pueden crear nuevas conexiones o modificar las existentes")> _
Friend Class FrmAdminTecnologias
    Implements IBingoForm
    Private WithEvents ListaTecnologias As BingoListBox
    Private WithEvents ListaServidores As BingoListBox
    Private WithEvents Tecnologias As Tecnologias
    Private EsSelector As Boolean = False

    ''' <summary>
    ''' Throws SydadexException when the technologies' UI or its AutoAcciones is missing, because
    ''' the new-technology button's visibility comes from a permission check on them.
    ''' </summary>
    Public Sub New(ByVal misTecnologias As Tecnologias)
        MyBase.New()
        InitializeComponent()

        ' Stays hidden until a technology is selected, since the ServidorSeleccionado setter
        ' recomputes it.
        Me.btnNuevaConexion.Visible = False

        Me.Tecnologias = misTecnologias
        Me.ListaTecnologias = New BingoListBox(listTecnologias)
        Me.ListaServidores = New BingoListBox(listServidores)

        Me.ListaTecnologias.ElementoPadre = misTecnologias

        Dim ui As UITecnologias = DirectCast(Me.Tecnologias.UI, UITecnologias)

        If ui Is Nothing Then
            Throw New SydadexException("No se ha inicializado el UI de las tecnologías")
        End If

        If ui.AutoAcciones Is Nothing Then
            Throw New SydadexException("No se ha inicializado el UI.AutoAcciones de las tecnologías")
        End If

        Me.btnNuevaTecnologia.Visible = ui.AutoAcciones.TengoPermiso(AddressOf ui.NuevaTecnologia)
    End Sub

    ''' <summary>
    ''' Selects the server's technology before setting ServidorSeleccionado, because the setter
    ''' binds the server list from TecnologiaSeleccionada. Reversing the two steps would leave the
    ''' list bound to the wrong or no technology.
    ''' </summary>
    Public Sub New(ByVal misTecnologias As Tecnologias, ByVal servidor As Servidor)
        Me.New(misTecnologias)

        If servidor IsNot Nothing Then
            Me.ListaTecnologias.ElementoSeleccionado = servidor.Tecnologia
        End If
        Me.ServidorSeleccionado = servidor
        Me.btnNuevaTecnologia.Visible = False

        ' Switches double-click handling to picking a server and makes ParentChanged set the
        ' selector titles.
        Me.EsSelector = True
    End Sub

    Private Function TecnologiaSeleccionada() As Tecnologia
        Return Me.ListaTecnologias.ElementoSeleccionado
    End Function

    ''' <summary>
    ''' Holds the server collection currently bound to ListaServidores, or Nothing when no
    ''' technology is selected.
    ''' </summary>
    Private WithEvents _Servidores As Servidores

    Public Property ServidorSeleccionado As Servidor
        Get
            Return Me.ListaServidores.ElementoSeleccionado
        End Get
        Set(ByVal value As Servidor)
            Dim ui As UIServidores

            ' The server list is rebound before selecting, so the value is looked up within the
            ' current technology's servers.
            If TecnologiaSeleccionada() IsNot Nothing Then
                Me._Servidores = TecnologiaSeleccionada.Servidores
                Me.ListaServidores.ElementoPadre = Me._Servidores
            Else
                Me.ListaServidores.ElementoPadre = Nothing
                Me._Servidores = Nothing

            End If

            Me.ListaServidores.ElementoSeleccionado = value

            ' Without a selected technology, no server can be created, so the button is hidden.
            If TecnologiaSeleccionada() IsNot Nothing Then
                ui = CType(TecnologiaSeleccionada.Servidores.UI, UIServidores)
                Me.btnNuevaConexion.Visible = ui.AutoAcciones.TengoPermiso(AddressOf ui.NuevoServidor)
            Else
                Me.btnNuevaConexion.Visible = False
            End If

        End Set
    End Property

    ''' <summary>
    ''' Any technology change clears the server selection, which runs the setter and rebinds the
    ''' server list to the new technology.
    ''' </summary>
    Private Sub KryptonListBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles listTecnologias.SelectedValueChanged
        Me.ServidorSeleccionado = Nothing
    End Sub

    ''' <summary>
    ''' Accepts unconditionally; the chosen server is read from ServidorSeleccionado by the caller.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    ''' <summary>
    ''' Permission is checked again at click time rather than relying only on the button's
    ''' visibility.
    ''' </summary>
    Private Sub btnNuevaConexion_Click(sender As Object, e As EventArgs) Handles btnNuevaConexion.Click
        If TecnologiaSeleccionada() IsNot Nothing Then
            Dim ui As UIServidores = CType(TecnologiaSeleccionada.Servidores.UI, UIServidores)
            If ui.AutoAcciones.TengoPermiso(AddressOf ui.NuevoServidor) Then
                ui.EjecutarAccion(AddressOf ui.NuevoServidor)
            End If
        End If
    End Sub

    Private Sub btnNuevaTecnologia_Click(sender As Object, e As EventArgs) Handles btnNuevaTecnologia.Click
        Dim ui As UITecnologias = CType(Me.Tecnologias.UI, UITecnologias)
        If ui.AutoAcciones.TengoPermiso(AddressOf ui.NuevaTecnologia) Then
            ui.EjecutarAccion(AddressOf ui.NuevaTecnologia)
        End If
    End Sub

    ''' <summary>
    ''' In admin mode this opens server properties. In selector mode the double-clicked server
    ''' becomes the selection.
    ''' </summary>
    Private Sub ListaServidores_DoubleClick(sender As Object, e As SydadexBaseEventArgs) Handles ListaServidores.DoubleClick
        If e.Elemento IsNot Nothing Then
            If Not Me.EsSelector Then
                Dim ui As UIServidor = CType(e.Elemento.UI, UIServidor)
                If ui.AutoAcciones.TengoPermiso(AddressOf ui.AbrirPropiedades) Then
                    ui.AbrirPropiedades()
                End If
            Else
                Me.ServidorSeleccionado = e.Elemento
                Dim madre As FrmBasico = Me.ParentForm
                If madre IsNot Nothing Then
                    ' Calls the hosting FrmBasico's accept handler, so a double-click acts like
                    ' pressing accept.
                    madre.btnAceptar_Click(Me, e)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only admin mode opens technology properties; in selector mode this handler does nothing.
    ''' </summary>
    Private Sub ListaTecnologias_DoubleClick(sender As Object, e As SydadexBaseEventArgs) Handles ListaTecnologias.DoubleClick
        If e.Elemento IsNot Nothing And Not Me.EsSelector Then
            Dim ui As UITecnologia = CType(e.Elemento.UI, UITecnologia)
            If ui.AutoAcciones.TengoPermiso(AddressOf ui.AbrirPropiedades) Then
                ui.AbrirPropiedades()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the selector titles once the form is placed inside a FrmBasico; ParentForm is Nothing
    ''' before hosting.
    ''' </summary>
    Private Sub frmAdminTecnologias_ParentChanged(sender As Object, e As EventArgs) Handles Me.ParentChanged
        Dim madre As FrmBasico = Me.ParentForm
        If Me.EsSelector And madre IsNot Nothing Then
            madre.TituloCorto = "Seleccionar conexión"
            madre.Titulo = "Seleccione la conexión a la base de datos a la que se conectará este catálogo."
        End If
    End Sub

End Class
End Namespace
