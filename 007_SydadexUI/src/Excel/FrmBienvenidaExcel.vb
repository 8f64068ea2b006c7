Imports System.IO
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Repositorio
Imports Microsoft.VisualBasic.ApplicationServices
Imports ComponentFactory
Imports ComponentFactory.Krypton.Toolkit

Namespace Excel
Public Class FrmBienvenidaExcel

    Public Property DefaultService As Uri

    Private Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub btnServidor_Click(sender As Object, e As EventArgs) Handles btnServidor.Click

        ' DefaultService is set by Conectar before the form is shown, so this pre-fills the prompt
        ' with its absolute URL.
        Dim sLink = DefaultService.AbsoluteUri

        Dim str As String = Box.InputBox("Escriba la dirección URL de un servidor Sydadex Classic", sLink)

        ' Empty input leaves the window open so the user can pick another option.
        If str = String.Empty Then Exit Sub

        ' Only absolute, well-formed URLs are accepted; a relative text such as "servidor/api"
        ' gets the warning and nothing is selected.
        If Uri.IsWellFormedUriString(str, UriKind.Absolute) Then
            ' Assigning closes the window even if ConectarServidor returns Nothing.
            RepoSeleccionado = Comun.FrmLogOn.ConectarServidor(New Uri(str))
        Else
            Box.MensajeExclamativo("La ubicación seleccionada no corresponde as una URL válida.")
        End If

    End Sub

    Private Sub btnLocal_Click(sender As Object, e As EventArgs) Handles btnLocal.Click
        Using dialogoAbrir As OpenFileDialog = OpenFileDialog()

            If dialogoAbrir.ShowDialog() = DialogResult.OK Then
                Dim fileInfo As FileInfo = New FileInfo(dialogoAbrir.FileName)
                RepoSeleccionado = Repo.AbrirRepoLocal(fileInfo)

            End If
        End Using
    End Sub

    Private _RepoSeleccionado As Repo
    ''' <summary>
    ''' The setter needs a parent form; AbrirFormulario supplies one.
    ''' </summary>
    Public Property RepoSeleccionado As Repo
        Get
            Return _RepoSeleccionado
        End Get
        Set
            _RepoSeleccionado = Value
            ' Closing the parent ends ShowDialog in AbrirFormulario, so Conectar can read the
            ' selected value.
            ParentForm.Close()
        End Set
    End Property

    Public Shared Function Conectar(service As Uri) As Repo
        Try
            Using frmBienvenida As FrmBienvenidaExcel = New FrmBienvenidaExcel() With {
                .DefaultService = service
            }

                AbrirFormulario(frmBienvenida)

                ' The value is read before the Using block disposes the control.
                Return frmBienvenida.RepoSeleccionado
            End Using
        Catch ex As Exception
            Box.MensajeCritico("Ha ocurrido un error al intentar abrir la solución", ex)
        End Try
        Return Nothing
    End Function

    Private Shared Sub AbrirFormulario(userControl As UserControl)
        If userControl Is Nothing Then Throw New ArgumentNullException("userControl")

        Using form As KryptonForm = New KryptonForm()

            ' Adds 16 pixels of width and 36 of height around the control, so a 400x300 control
            ' gives a 416x336 window.
            form.Size = Drawing.Size.Add(userControl.Size, New Drawing.Size(16, 36))

            form.Controls.Add(userControl)
            userControl.Dock = DockStyle.Fill
            form.StartPosition = FormStartPosition.CenterScreen
            form.Text = "Sydadex Classic"
            form.MaximizeBox = False
            form.MinimizeBox = False
            form.AllowFormChrome = True
            form.FormBorderStyle = FormBorderStyle.FixedDialog
            form.ShowDialog()

        End Using
    End Sub

    Private Function OpenFileDialog() As OpenFileDialog
        Dim openFileDialog1 As OpenFileDialog = New OpenFileDialog()
        openFileDialog1.CheckPathExists = True
        openFileDialog1.ValidateNames = True
        openFileDialog1.DefaultExt = "bi"
        openFileDialog1.Title = "Abrir"
        ' This overrides the title set on the previous line.
        openFileDialog1.Title = "Abrir solución BI"
        openFileDialog1.Filter = "Documento Bingo (*.bi)|*.bi|Todos los documentos (*.*)|*.*"

        Return openFileDialog1

    End Function

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click

        Using saveFileDialog1 As SaveFileDialog = New SaveFileDialog()
            saveFileDialog1.CheckPathExists = True
            saveFileDialog1.ValidateNames = True
            saveFileDialog1.DefaultExt = "bi"
            saveFileDialog1.Title = "Nueva solución"
            saveFileDialog1.Filter = "Documento Bingo (*.bi)|*.bi|Todos los documentos (*.*)|*.*"

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then

                ' The wizard runs only after a save path is chosen. The repo is saved to that path
                ' before it is selected.
                Dim nuevoRepo = UIRepo.AsistenteNuevaSolucion()

                nuevoRepo.FileNameLocal = saveFileDialog1.FileName
                nuevoRepo.GuardarCambios(nuevoRepo)

                RepoSeleccionado = nuevoRepo

            End If
        End Using
    End Sub
End Class
End Namespace
