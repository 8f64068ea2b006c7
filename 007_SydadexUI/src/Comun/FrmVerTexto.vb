' Shows a supplied text in an editable or read-only box and lets the user copy it to the
' clipboard, save it to a file, or open it in the system's default program. Abrir wraps the form
' in FrmBasico and returns that form's Abrir result. On Load, Leer pushes the stored text and the
' Modificable flag into the text box. Files written for opening are tracked and deleted when the
' form is disposed.
Imports System.IO

Namespace Comun
<attBingoForm(BI.Core.TiposBase.frmVerTexto, "Ver texto", "", FormBorderStyle.Sizable, MsgBoxStyle.OkOnly)>
Friend Class FrmVerTexto
    Implements IBingoForm

    Private Texto As String
    Private ExtensionPorDefecto As String = ".txt"
    Private _Modificable As Boolean = True
    Private FicherosTemporales As New List(Of String)

    Sub New(miTexto As String, miModificable As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Texto = miTexto
        Modificable = miModificable

    End Sub


#Region "Bingo"
    Public Function Abrir(tituloCorto As String, titulo As String) As Boolean
        Using f As New FrmBasico(Me)
            f.TituloCorto = tituloCorto
            f.Titulo = titulo
            Return f.Abrir
        End Using
    End Function

    Private Sub frmVerTexto_Load(sender As Object, e As EventArgs) Handles Me.Load

        Leer()

    End Sub

    Public Sub Leer()

        txtTexto.Text = Texto
        ' ReadOnly is True exactly when Modificable is False; Leer runs only on Load, so a later
        ' change to Modificable takes effect only if Leer is called again.
        txtTexto.ReadOnly = Modificable = False

    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar

        ' Always returns True, so accepting is never blocked.
        Return True

    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub
#End Region

    ''' <summary>
    ''' Nos dice si se puede cambiar el texto o no
    ''' </summary>
    Public Property Modificable As Boolean
        Get
            Return _Modificable
        End Get
        Set(value As Boolean)
            _Modificable = value
        End Set
    End Property

    Private Sub btnPortaPapeles_Click(sender As Object, e As EventArgs) Handles btnPortaPapeles.Click

        Clipboard.SetDataObject(txtTexto.Text)
        Box.MensajeInfo("El texto se ha copiado en el portapapeles.")

    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        SaveFileDialog1.DefaultExt = "txt"

        SaveFileDialog1.Filter = "Archivos de texto (*.txt)|*.txt|Archivos SQL (*.sql)|*.sql|Todos los archivos (*.*)|*.*"

        'Mostramos el diálogo
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            Dim file As String
            file = SaveFileDialog1.FileName

            ' False overwrites any existing file instead of appending to it.
            My.Computer.FileSystem.WriteAllText(file, txtTexto.Text, False)
        End If

    End Sub

    Private Sub btnAbrir_Click(sender As Object, e As EventArgs) Handles btnAbrir.Click
        ' GetTempFileName already creates an empty file, so adding ".txt" yields a second path,
        ' for example "tmp1A.tmp" and "tmp1A.tmp.txt"; both are recorded for cleanup.
        Dim miTemporal = Path.GetTempFileName()
        Dim miFichero = miTemporal & ExtensionPorDefecto
        FicherosTemporales.Add(miTemporal)
        FicherosTemporales.Add(miFichero)
        My.Computer.FileSystem.WriteAllText(miFichero, txtTexto.Text, False)

        Try
            Process.Start(miFichero)
        Catch ex As Exception
            Box.MensajeCritico(ex.Message)
        End Try

    End Sub

    Private Sub FrmVerTexto_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        For Each miTemporal In FicherosTemporales
            ' Errors are ignored, so a file still open elsewhere does not stop the remaining
            ' deletions.
            Try
                File.Delete(miTemporal)
            Catch ex As Exception
            End Try
        Next
    End Sub

End Class
End Namespace
