' Edits a Parametro in place: the constructor copies its name, description, default object and
' data type into the controls, and Aceptar writes the current control values back to the same
' instance. The Objeto property keeps the chosen object and its text box in step, so every change
' of object should go through it. The object button opens a selector over the owning action's
' catalog objects and, when something is picked, moves the type combo to that object's data type.
' Cancelar does nothing, so closing without Aceptar leaves the parameter as it was.
Imports Sydadex.BI.Core
Imports System.Windows.Forms
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI
Imports Sydadex.UI.Comun

Namespace Catalogos
<attBingoForm(TiposBase.Parametro, "Parámetro", _
"Defina las características de este parámetro de la acción de negocio")> _
Friend Class FrmParametro
    Inherits UserControl
    Implements IBingoForm

    Private Parametro As Parametro

    Public Sub New(ByVal p As Parametro)
        ' Checked before InitializeComponent, so a null argument fails before any control is
        ' built.
        If p Is Nothing Then Throw New ArgumentNullException("p")
        ' This call is required by the designer.
        InitializeComponent()
        Me.Parametro = p
        ' Add any initialization after the InitializeComponent() call.
        Me.txtNombre.Text = p.Nombre
        Me.txtDescripcion.Text = p.Descripcion
        Objeto = p.Objeto
        Me.cboTipo.Items.Clear()
        ' Fills the type combo with the TiposDatoBNG members and passes the parameter's current
        ' type as the one to preselect.
        UIHelpers.CargarComboEnum(Me.cboTipo, GetType(TiposDatoBNG), Parametro.TipoDato)
    End Sub

    Private _objeto As Objeto

    Private Property Objeto As Objeto
        Get
            Return _objeto
        End Get
        Set(value As Objeto)
            _objeto = value
            If value Is Nothing Then
                txtObjeto.Text = ""
            Else
                txtObjeto.Text = value.Nombre
            End If
        End Set
    End Property

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Parametro.Nombre = txtNombre.Text
        Parametro.Descripcion = Me.txtDescripcion.Text
        Parametro.TipoDato = TipoSeleccionado()
        Parametro.Objeto = Objeto
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Public Function TipoSeleccionado() As TiposDatoBNG
        ' Reads the type back by name, so Enum.Parse throws if the combo text is empty or is not a
        ' member name.
        Return CType([Enum].Parse(GetType(TiposDatoBNG), cboTipo.Text), TiposDatoBNG)
    End Function

    Private Sub btnObjeto_Click(sender As Object, e As EventArgs) Handles btnObjeto.Click
        Dim s As New Seleccionador(TiposBase.Objeto)
        s.FijarTitulos("Objetos", "Seleccione el objeto predeterminado de este parámetro.")
        s.AdmitirCarpetas = False
        ' The selector opens on the parameter's saved object, not on one picked earlier in this
        ' session and not yet accepted.
        If s.Seleccionar(Parametro.Accion.Catalogo.Objetos, Parametro.Objeto) Then
            Objeto = s.ElementoSeleccionado
            If Objeto IsNot Nothing Then
                ' Matches the combo entry by the type's name, so the combo agrees with the object
                ' just chosen.
                cboTipo.SelectedItem = Objeto.TipoDato.ToString
            End If
        End If
    End Sub

End Class
End Namespace
