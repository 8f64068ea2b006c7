' A user control showing one dynamic filter parameter: its name, a readable form of its selected
' values, an active check box and a picture shown only while selected. Clicking the control, the
' name box or the values box raises ParametroSeleccionado with the control as sender. Activo keeps
' the check box and the enabled state of both text boxes consistent.
Imports Sydadex.BI.Consultas

Namespace Consultas
Friend Class ucParametroDinamico

    Public Filtro As FiltroConsulta
    Public Event ParametroSeleccionado(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Public Sub New(ByVal f As FiltroConsulta)

        ' Filtro is stored first because the TextoSeleccionado setter reads Filtro.TipoDatoOrigen.
        Me.Filtro = f

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        txtNombre.Text = f.NombreParametro
        Me.TextoSeleccionado = f.Texto
        Dim image As Bitmap = PictureBox1.Image
        Me.Activo = f.Activo

        ' The colour of the top-left pixel becomes transparent, so the picture's background does
        ' not show.
        image.MakeTransparent(image.GetPixel(0, 0))

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private _Seleccionado As Boolean
    ''' <summary>
    ''' The selected state only toggles the visibility of PictureBox1.
    ''' </summary>
    Property Selecionado() As Boolean
        Get
            Return _Seleccionado
        End Get
        Set(ByVal value As Boolean)
            _Seleccionado = value
            PictureBox1.Visible = value
        End Set
    End Property

    Private Sub ucParametroDinamico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        RaiseEvent ParametroSeleccionado(Me, Nothing)
    End Sub

    Private Sub txtValores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValores.Click
        RaiseEvent ParametroSeleccionado(Me, Nothing)
    End Sub

    Private Sub txtNombre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.Click
        RaiseEvent ParametroSeleccionado(Me, Nothing)
    End Sub

    Private _TextoSeleccionado As String
    Property TextoSeleccionado() As String
        Get
            Return _TextoSeleccionado
        End Get
        Set(ByVal value As String)
            _TextoSeleccionado = value
            ' The raw text is kept in the field, while the box shows the human-readable string
            ' built from it for the filter's data type.
            Dim Seleccion As New SeleccionFiltro(value, Filtro.TipoDatoOrigen)
            txtValores.Text = Seleccion.CadenaHumana()
        End Set
    End Property


    Property Activo() As Boolean
        Get
            Return chkActivo.Checked
        End Get
        Set(ByVal value As Boolean)
            chkActivo.Checked = value
            txtNombre.Enabled = value
            txtValores.Enabled = value
        End Set
    End Property

    Private Sub chkActivo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActivo.CheckedChanged
        ' This re-applies the setter so the text boxes follow the check box. Setting Checked to
        ' its current value raises no new CheckedChanged, so there is no loop.
        Me.Activo = chkActivo.Checked

    End Sub
End Class
End Namespace
