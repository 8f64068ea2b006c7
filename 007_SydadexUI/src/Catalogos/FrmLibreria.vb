' Edits a Libreria. The constructor copies its name, raw bytes and three arguments into the form.
' btnSeleccionar replaces the name and bytes from a chosen file. Aceptar writes the text fields
' back and passes the current bytes to Guardar. LibreriaBruto keeps lblTmno in step with the bytes
' it holds.
Imports System.Windows.Forms
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Catalogos


Namespace Catalogos
<attBingoForm(Sydadex.BI.Core.TiposBase.Libreria, "Librería", "Seleccione la librería (archivo DLL) que se guardará junto a este catálogo.")> _
Friend Class FrmLibreria : Implements Comun.IBingoForm

    Private Libreria As Libreria
    Private _LibreriaBruto As Byte()

    Public Sub New(ByVal e As Libreria)
        If e Is Nothing Then Throw New System.ArgumentNullException("e")
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Libreria = e
        Me.txtNombre.Text = e.Nombre
        ' Assigning through the property rather than the field also fills the size label when the
        ' form loads.
        Me.LibreriaBruto = e.LibreriaBruto()
        Me.txtParam1.Text = e.Arg1
        Me.txtParam2.Text = e.Arg2
        Me.txtParam3.Text = e.Arg3
    End Sub

    Private Property LibreriaBruto As Byte()
        Get
            Return _LibreriaBruto
        End Get
        Set(ByVal value As Byte())
            _LibreriaBruto = value
            If value IsNot Nothing Then
                Me.lblTmno.Text = String.Format("Librería cargada ({0} bytes)", _LibreriaBruto.Count)
            Else
                Me.lblTmno.Text = "No hay ninguna librería seleccionada."
            End If
        End Set
    End Property

    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        Me.Libreria.Nombre = Me.txtNombre.Text
        Me.Libreria.Arg1 = Me.txtParam1.Text
        Me.Libreria.Arg2 = Me.txtParam2.Text
        Me.Libreria.Arg3 = Me.txtParam3.Text
        ' Unless a new file was picked, Guardar receives the bytes read in the constructor, so
        ' accepting without choosing a file passes the original contents back.
        Libreria.Guardar(Me.LibreriaBruto)
        Return True
    End Function

    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar

    End Sub

    Private Sub btnSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeleccionar.Click
        Using DialogoAbrir As New OpenFileDialog
            DialogoAbrir.DefaultExt = "dll"
            ' Cancelling the dialog leaves the name and bytes unchanged.
            If DialogoAbrir.ShowDialog <> DialogResult.OK Then Exit Sub
            Dim RutaLibreria = DialogoAbrir.FileName
            ' Only the file name, without its folder, becomes the library name, and the user can
            ' still edit it before accepting.
            Me.txtNombre.Text = IO.Path.GetFileName(DialogoAbrir.FileName)
            Me.LibreriaBruto = My.Computer.FileSystem.ReadAllBytes(DialogoAbrir.FileName)
        End Using
    End Sub

End Class
End Namespace
