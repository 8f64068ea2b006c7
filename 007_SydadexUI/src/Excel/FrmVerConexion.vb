' A user control that shows where a workbook's connection points, either a local solution file or
' a server address, along with its selected catalog. One of two shared factories opens it through
' FrmBasico.Abrir. The Repo, Uri and FileInfo properties are alternative sources: setting Uri or
' FileInfo to a value clears the other two, and clearing Repo also clears Catalogo. While a Repo
' is set, the user can pick a catalog from it. While disconnected, the user can change the
' location by file dialog or by typed address.
Imports System.IO
Imports System.Windows.Forms
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Core

Namespace Excel
<Sydadex.UI.Comun.attBingoForm(TiposBase.NONE, "Propiedades conexión Bingo Excel", "Esta pantalla muestra la ubicación de la solución y el catálogo predeterminado")>
Public Class FrmVerConexion
    Inherits UserControl
    Implements IBingoForm

    ''' <summary>
    ''' Returns the control only when FrmBasico.Abrir reports True, otherwise Nothing.
    ''' </summary>
    Public Shared Function VerConexion(ByVal repo As Repo, ByVal cat As Catalogo) As FrmVerConexion
        ' Repo is assigned before Catalogo. With a non-Nothing repo, the Repo setter does not
        ' clear Catalogo, so the catalog passed in survives.
        Dim ver As New FrmVerConexion With {.Repo = repo, .Catalogo = cat}
        If FrmBasico.Abrir(ver) Then
            Return ver
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function VerConexion(ByVal uri As Uri, ByVal fileInfo As FileInfo) As FrmVerConexion
        Dim ver As New FrmVerConexion With {.Uri = uri, .FileInfo = fileInfo}
        If FrmBasico.Abrir(ver) Then
            Return ver
        Else
            Return Nothing
        End If
    End Function


    Private _uri As Uri
    Public Property Uri As Uri
        Get
            Return _uri
        End Get
        Set(ByVal value As Uri)
            _uri = value
            If value IsNot Nothing Then
                ' Clearing Repo blanks txtSolucion and the catalog, resets the label and disables
                ' btnCatalogo. The text box is filled only afterwards so it is not erased.
                Repo = Nothing
                FileInfo = Nothing
                txtSolucion.Text = value.AbsoluteUri
            End If
        End Set
    End Property

    Private _FileInfo As FileInfo
    Public Property FileInfo As FileInfo
        Get
            Return _FileInfo
        End Get
        Set(ByVal value As FileInfo)
            _FileInfo = value
            If value IsNot Nothing Then
                Repo = Nothing
                ' The Uri setter only stores Nothing here, because its UI changes run only for a
                ' non-Nothing value.
                Uri = Nothing
                txtSolucion.Text = value.FullName
            End If
        End Set
    End Property

    Private Sub New()
        InitializeComponent()
    End Sub

    Private _repo As Repo
    Public Property Repo As Repo
        Get
            Return _repo
        End Get
        Set(ByVal value As Repo)
            _repo = value
            ' The location button is enabled in every case. Choosing a catalog needs a repo.
            btnSolucion.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.True
            btnCatalogo.Enabled = If(Repo Is Nothing, ComponentFactory.Krypton.Toolkit.ButtonEnabled.False, ComponentFactory.Krypton.Toolkit.ButtonEnabled.True)
            If Repo Is Nothing Then
                txtSolucion.Text = ""
                lblSolucion.Text = "Servidor:"
                Catalogo = Nothing
            ElseIf Repo.EsLocal Then
                txtSolucion.Text = Repo.UbicacionSolucion
                lblSolucion.Text = "Solución local:"
            Else
                txtSolucion.Text = Repo.UbicacionSolucion
                lblSolucion.Text = "Servidor:"
            End If
        End Set
    End Property

    Private _Catalogo As Catalogo
    Public Property Catalogo As Catalogo
        Get
            Return _Catalogo
        End Get
        Set(ByVal value As Catalogo)
            _Catalogo = value
            ' Nothing shows an empty catalog box rather than failing on Nombre.
            If value Is Nothing Then
                txtCatalogo.Text = ""
            Else
                txtCatalogo.Text = value.Nombre
            End If
        End Set
    End Property

    Private Sub btnCatalogo_Click(sender As Object, e As EventArgs) Handles btnCatalogo.Click
        If Repo IsNot Nothing Then
            ' The current catalog is passed in so the list opens with it preselected.
            Dim elegir As New FrmSeleccionar(Repo.Catalogos, TiposBase.CATALOGO) With
                {.ElementoSeleccionado = Catalogo}
            If elegir.Abrir("Catálogo", "Seleccione el catálogo con el que desea trabajar.") Then
                Dim tmpCat As ClaseBase = elegir.ElementoSeleccionado
                ' Only a non-Nothing element of type CATALOGO replaces Catalogo. Anything else
                ' leaves it unchanged.
                If tmpCat IsNot Nothing AndAlso tmpCat.Tipo = TiposBase.CATALOGO Then
                    Catalogo = elegir.ElementoSeleccionado
                End If
            End If
        End If
    End Sub

    Private Sub btnSolucion_Click(sender As Object, e As EventArgs) Handles btnSolucion.Click
        ' The location can only be changed while disconnected (no Repo), and only after the user
        ' confirms the warning.
        If Repo Is Nothing Then
            Dim sb As New Text.StringBuilder
            sb.AppendLine("Si cambia el servidor o la solución con la que está vinculado este Libro de Excel, las consultas existentes podrían quedar inutilizables.")
            sb.AppendLine()
            sb.AppendLine("Sólo debería cambiar la ruta si el servidor o las solución han cambiado de ubicación.")
            sb.AppendLine()
            sb.AppendLine("¿Desea cambiar la ruta de está conexión?")
            If Box.Question(sb.ToString) Then
                CambiarUbicacionSolucion()
            End If
        Else
            Box.MensajeExclamativo("Debe estar desconectado para poder modificar la conexión.")
        End If
    End Sub

    Private Sub CambiarUbicacionSolucion()
        ' The default mode follows the current source: the file dialog when a FileInfo is set, the
        ' address prompt otherwise. Holding Ctrl flips it. For example, with only Uri set and Ctrl
        ' held, local becomes True and the file dialog opens.
        Dim local As Boolean = FileInfo IsNot Nothing
        If My.Computer.Keyboard.CtrlKeyDown Then
            local = Not local
        End If
        If local Then
            Dim dlg As OpenFileDialog = UIHelpers.OpenFileDialog("bi")
            If FileInfo IsNot Nothing Then
                ' Reopens the dialog at the existing file's folder and name.
                dlg.InitialDirectory = FileInfo.Directory.FullName
                dlg.FileName = FileInfo.Name
            End If
            If dlg.ShowDialog = DialogResult.OK Then
                FileInfo = New FileInfo(dlg.FileName)
            End If
        Else
            Dim direccion As String = Box.InputBox("Escriba la nueva ubicación del servidor:", If(Uri Is Nothing, "", Uri.AbsoluteUri))
            ' Input that is not a well-formed absolute URI, such as a relative path or an empty
            ' string, leaves Uri unchanged.
            If System.Uri.IsWellFormedUriString(direccion, UriKind.Absolute) Then
                Uri = New System.Uri(direccion)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepting never validates or rejects: it always returns True, and Cancelar does nothing.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub
End Class
End Namespace
