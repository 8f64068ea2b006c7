' Edits a Tecnologia object in a form. The constructor copies the object's fields into the
' controls and binds a list box to its TiposDatos. Aceptar checks the provider and then writes
' every control back to the object. Cancelar leaves it unchanged, so the scalar fields change only
' after a successful Aceptar.
Namespace Recursos
<Comun.attBingoForm(BI.Core.TiposBase.Tecnologia, _
               "Tecnología", _
               "Defina las características de esta tecnología.")> _
Friend Class FrmTecnologia
    Implements Comun.IBingoForm

    ''' <summary>
    ''' The object being edited, received in the constructor and updated in place by Aceptar.
    ''' </summary>
    Private Tecnologia As BI.Recursos.Tecnologia

    Public Sub New(ByVal miTecnologia As BI.Recursos.Tecnologia)

        Tecnologia = miTecnologia

        InitializeComponent()

        Dim listBoxTDatos As New Controles.BingoListBox(Me.KryptonListBox1)
        ' The list box works directly on the object's TiposDatos collection instead of on a copy
        ' held by the form.
        listBoxTDatos.ElementoPadre = Tecnologia.TiposDatos

        Me.ComboProveedor.Items.Clear()
        Comun.UIHelpers.CargarComboEnum(Me.ComboProveedor, GetType(BI.Recursos.TiposProveedor), Tecnologia.TipoProveedor)
        Me.txtNombre.Text = Tecnologia.Nombre
        Me.txtConnString.Text = Tecnologia.ConnectionString
        Me.chkAnsi92.Checked = Tecnologia.Ansi92
        Me.chkWith.Checked = Tecnologia.AdmiteWith
        Me.txtFormatoFecha.Text = Tecnologia.FormatoFecha
        Dim sb As New System.Text.StringBuilder
        sb.Append("La cadena de conexión se utilizará para establecer la conexión con las bases de datos de esta tecnología. ")
        sb.Append("Para generar la cadena de conexión, se sustituirán las siguientes variables: [[SERVIDOR]], [[DATABASE]], [[ESQUEMA]], [[TIPO_AUTENTIFICACION]], [[USUARIO]] y [[PASSWORD]]")
        sb.AppendLine()
        sb.AppendLine()
        sb.AppendLine("Es necesario que el Driver se encuentre correctamente instalado y configurado en el servidor de Sydadex Classic.")
        Me.lblAviso.Text = sb.ToString
        Me.chkArchivo.Checked = Tecnologia.BaseDatosEsArchivo

    End Sub


    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        Dim resultado As Boolean = True
        'Este método debe revisar la validez de los datos y responder con "True" si se pasa el test, con "False" si hay algún problema
        If Me.ComboProveedor.Text = "" Then
            Comun.Box.MensajeExclamativo("Debe especificar un proveedor válido.")
            Return False
        End If

        Tecnologia.Nombre = Me.txtNombre.Text
        Tecnologia.ConnectionString = Me.txtConnString.Text
        Tecnologia.TipoProveedor = Me.TipoProveedor
        Tecnologia.Ansi92 = Me.chkAnsi92.Checked
        Tecnologia.AdmiteWith = Me.chkWith.Checked
        Tecnologia.FormatoFecha = Me.txtFormatoFecha.Text
        Tecnologia.BaseDatosEsArchivo = Me.chkArchivo.Checked
        Return True
    End Function
    Public Function TipoProveedor() As BI.Recursos.TiposProveedor
        ' Enum.Parse is case-sensitive and throws for text that is not a member name. The returned
        ' Object is converted implicitly to the enum type.
        Return [Enum].Parse(GetType(BI.Recursos.TiposProveedor), Me.ComboProveedor.Text)
    End Function

    ''' <summary>
    ''' Nothing needs undoing here because the fields are only assigned in Aceptar.
    ''' </summary>
    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar
        'Este método se llama en el caso de que se cancele la edición del elemento
    End Sub

    Private Sub btnConnString_Click(sender As Object, e As EventArgs) Handles btnConnString.Click

        ' The provider is read from the combo's current text, so it must hold a valid enum name.
        ' An empty result keeps the text already typed.
        Dim strConnection As String = UI.Comun.UIProveedor.Create(TipoProveedor).SeleccionarConnectionString
        If strConnection <> String.Empty Then
            Me.txtConnString.Text = strConnection
        End If

    End Sub

    Private Sub TabAvanzado_Click(sender As Object, e As EventArgs) Handles TabAvanzado.Click

    End Sub
End Class

End Namespace
