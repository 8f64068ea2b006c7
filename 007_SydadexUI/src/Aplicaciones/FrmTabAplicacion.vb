' Edits an Aplicacion's name, description and default catalog on a dialog page. The constructor
' copies the object's values into the controls. The catalog button replaces the selection through
' a picker dialog. Aceptar validates the input before writing it back, so the object is changed
' only when Aceptar succeeds.
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Catalogos
Imports ComponentFactory.Krypton.Toolkit

Namespace Aplicaciones
<attBingoForm(TiposBase.Aplicacion, "Propiedades de aplicación", "Establezca la propiedades principales de esta aplicación.")>
Friend Class FrmTabAplicacion
    Implements IBingoForm

    Public Sub New(ByVal MiAplicacion As Aplicacion)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Aplicacion = MiAplicacion
        Me.txtNombre.Text = Aplicacion.Nombre
        Me.txtDescripcion.Text = Aplicacion.Descripcion
        ' Assigning through the property rather than the field also fills txtCatalogo with the
        ' catalog's name.
        Me.CatalogoSeleccionado = Aplicacion.Catalogo
    End Sub

    Dim Aplicacion As Aplicacion

    Private Sub btnCatalogo_Click(sender As Object, e As EventArgs) Handles btnCatalogo.Click
        Using dlgCatalogo As New ucSeleccionarCatalogo(Aplicacion, Me.CatalogoSeleccionado)
            ' The selection is replaced only when Abrir returns True; otherwise the previous
            ' catalog stays selected.
            If FrmBasico.Abrir(dlgCatalogo) Then
                Me.CatalogoSeleccionado = dlgCatalogo.CatalogoSeleccionado
            End If
        End Using
    End Sub

    Dim _CatalogoSeleccionado As Catalogo
    Property CatalogoSeleccionado As Catalogo
        Get
            Return _CatalogoSeleccionado
        End Get
        Set(value As Catalogo)
            _CatalogoSeleccionado = value
            ' A null catalog clears the text box, which Aceptar then rejects.
            If IsNothing(value) Then
                Me.txtCatalogo.Text = ""
            Else
                Me.txtCatalogo.Text = value.Nombre
            End If
        End Set
    End Property

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        ' Both checks run before any field is written, so a rejected form leaves Aplicacion
        ' unchanged.
        If Me.txtNombre.Text = "" Then
            MensajeExclamativo("Debe establecer un nombre para esta aplicación.")
            Return False
        ElseIf IsNothing(CatalogoSeleccionado) Then
            MensajeExclamativo("Debe establecer una CATALOGO predeterminado para esta aplicación.")
            Return False
        End If

        Me.Aplicacion.Descripcion = Me.txtDescripcion.Text
        Me.Aplicacion.Nombre = Me.txtNombre.Text
        Me.Aplicacion.Catalogo = CatalogoSeleccionado

        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

End Class
End Namespace
