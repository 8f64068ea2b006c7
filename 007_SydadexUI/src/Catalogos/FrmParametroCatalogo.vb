' Edits a catalog parameter in a dialog. The load handler copies the parameter's fields into the
' controls, and Aceptar writes the control values back. The NumValores property turns three check
' controls into a value of 1, 2 or 3, and the second name field is enabled only for 2. The Objeto
' property keeps the chosen object and shows its name; the button picks that object from the
' parameter's own catalog.
Option Explicit On

Imports Sydadex.BI
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core

Namespace Catalogos

<Sydadex.UI.Comun.attBingoForm(Sydadex.BI.Core.TiposBase.Parametro, "Parámetro", "Un parámetro permite incluir código dinámico en las consultas generadas.", System.Windows.Forms.FormBorderStyle.Fixed3D)> Friend Class FrmParametroCatalogo
    Implements Comun.IBingoForm

    ''' <summary>
    ''' Aceptar writes straight into this instance, and Cancelar does nothing, so edits reach the
    ''' parameter only through Aceptar.
    ''' </summary>
    Private ParametroCatalogo As ParametroCatalogo

    Public Sub New(ByVal p As ParametroCatalogo)
        InitializeComponent()
        ParametroCatalogo = p
    End Sub

    Private Sub frmParametroCatalogo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With ParametroCatalogo
            txtNombre.Text = .Nombre
            chkLOV.Checked = .MostrarLov
            Me.NumValores = .NumValores
            Me.Objeto = .ObjetoLov
            txtNombre2.Text = .Nombre2
        End With
    End Sub

    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        With ParametroCatalogo
            .Nombre = txtNombre.Text
            .MostrarLov = chkLOV.Checked
            .NumValores = Me.NumValores
            .ObjetoLov = Me.Objeto
            .Nombre2 = txtNombre2.Text
        End With
        ' Always returns True, because no input is checked.
        Return True
    End Function

    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar

    End Sub

    Private _Objeto As Objeto

    Public Property Objeto As Objeto
        Get
            Return _Objeto
        End Get
        Set(ByVal value As Objeto)
            _Objeto = value
            If value Is Nothing Then
                txtObjeto.Text = ""
            Else
                ' _Objeto is assigned first, so the getter here already returns the new value.
                txtObjeto.Text = Objeto.Nombre
            End If
        End Set
    End Property

    Public Property NumValores() As Integer
        Get
            ' Any state other than simple or two counts as 3.
            If cboSeleccionSimple.Checked Then Return 1
            If cboSeleccionDos.Checked Then Return 2
            Return 3
        End Get
        Set(ByVal value As Integer)
            ' Values other than 1 or 2, such as 0 or 5, check the multiple option, so reading back
            ' gives 3.
            If value = 1 Then
                cboSeleccionSimple.Checked = True
            ElseIf value = 2 Then
                cboSeleccionDos.Checked = True
            Else
                cboSeleccionMultiple.Checked = True
            End If
            ' Reads back through the getter, so the second name is enabled only when the checked
            ' option means 2.
            txtNombre2.Enabled = Me.NumValores = 2
            lblNombre2.Enabled = Me.NumValores = 2

        End Set
    End Property

    Private Sub cboSeleccionSimple_CheckedChanged(sender As Object, e As EventArgs) Handles cboSeleccionSimple.CheckedChanged
        ' Unchecking also raises this event, so only the newly checked option updates the count.
        If cboSeleccionSimple.Checked Then Me.NumValores = 1
    End Sub

    Private Sub cboSeleccionDos_CheckedChanged(sender As Object, e As EventArgs) Handles cboSeleccionDos.CheckedChanged
        If cboSeleccionDos.Checked Then Me.NumValores = 2
    End Sub

    Private Sub cboSeleccionMultiple_CheckedChanged(sender As Object, e As EventArgs) Handles cboSeleccionMultiple.CheckedChanged
        If cboSeleccionMultiple.Checked Then Me.NumValores = 3
    End Sub

    Private Sub btnObjeto_Click(sender As Object, e As EventArgs) Handles btnObjeto.Click
        ' With no catalog the button does nothing.
        Dim Objetos As Catalogo = ParametroCatalogo.Catalogo()
        If Not Objetos Is Nothing Then
            Dim s As New Comun.Seleccionador(Sydadex.BI.Core.TiposBase.Objeto)
            s.FijarTitulos("Objetos", "Seleccione un objeto de la lista")
            s.AdmitirCarpetas = False
            ' The current object is passed as the starting selection, and it is replaced only when
            ' Seleccionar returns True.
            If s.Seleccionar(Objetos.Objetos, Me.Objeto) Then
                Me.Objeto = CType(s.ElementoSeleccionado, Objeto)
            End If
        End If
    End Sub
End Class
End Namespace
