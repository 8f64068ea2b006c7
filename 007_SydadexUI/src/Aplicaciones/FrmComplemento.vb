' Provides the dialog for editing a plug-in's name, icon, library and method, and for trying the
' method before saving. The constructor loads the plug-in's values into the form through the same
' properties the user edits, and Aceptar writes them back. Choosing a library refills the method
' list. Each change to the library or method refreshes whether the test button is enabled.
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Aplicaciones
Imports System.Text
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core

Namespace Aplicaciones
<attBingoForm(TiposBase.Complemento, "Complemento", "Defina las características de este complemento (plug-in).", System.Windows.Forms.FormBorderStyle.Fixed3D)> _
Partial Friend Class FrmComplemento
    Implements IBingoForm
    Public Complemento As Global.Sydadex.BI.Aplicaciones.Complemento
    ''' <summary>
    ''' The library is assigned before the method because the library setter clears the method list.
    ''' Reversing the order would wipe the stored method selection.
    ''' </summary>
    Public Sub New(MiComplemento As Complemento)
        Me.InitializeComponent()
        Me.Complemento = MiComplemento
        txtNombre.Text = Complemento.Nombre()
        Me.Icono = Complemento.Icono()
        Me.LibreriaSeleccionada = Complemento.Libreria()
        Me.MetodoSeleccionado = Complemento.Metodo()
    End Sub

    ''' <summary>
    ''' Returns an empty string when nothing is selected. The test button and its handler use that
    ''' empty string to mean no method is chosen.
    ''' </summary>
    Public Property MetodoSeleccionado() As String
        Get
            If cboMetodos.SelectedItem Is Nothing Then
                Return String.Empty
            Else
                Return cboMetodos.SelectedItem
            End If
        End Get
        Set(ByVal value As String)
            ' A stored method is added to the list when the library does not report it, so an
            ' existing plug-in still shows its saved method.
            If Not cboMetodos.Items.Contains(value) Then
                cboMetodos.Items.Add(value)
            End If
            cboMetodos.SelectedItem = value
            Me.ActualizarBotonProbar()
        End Set
    End Property

    ''' <summary>
    ''' The name is checked with TrimEnd, so a name made only of spaces is rejected. On rejection
    ''' nothing is copied to Complemento.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Dim s As New StringBuilder
        If (txtNombre.Text.TrimEnd = "") Then
            s.AppendLine("Debe establecer un nombre para este complemento.")
            s.AppendLine()
            s.AppendLine("El nombre es el texto que aparecerá en el menú para seleccionar este complemento.")
            Box.MensajeExclamativo(s.ToString)
            Return False
        End If

        ' The icon stored here may be Nothing, which the Icono setter displays as the default
        ' image.
        Complemento.Nombre = txtNombre.Text
        Complemento.Icono = Me.Icono
        Complemento.Libreria = Me.LibreriaSeleccionada
        Complemento.Metodo = Me.MetodoSeleccionado
        Return True
    End Function

    Dim _LibreriaSeleccionada As Libreria
    ''' <summary>
    ''' Setting a library rebuilds the method list from its existing method names, which discards
    ''' any previous method selection. Nothing clears the library text and leaves the list empty.
    ''' </summary>
    Public Property LibreriaSeleccionada() As Libreria
        Get
            Return Me._LibreriaSeleccionada
        End Get
        Set(ByVal value As Libreria)
            Me._LibreriaSeleccionada = value
            cboMetodos.Items.Clear()
            If value Is Nothing Then
                txtLibreria.Text = ""
            Else
                txtLibreria.Text = value.Nombre
                cboMetodos.Items.AddRange(value.NombreMetodosExistentes)
            End If
            Me.ActualizarBotonProbar()
        End Set
    End Property

    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub

    Private Sub btnLibreria_Click(sender As Object, e As EventArgs) Handles btnLibreria.Click
        ' Libraries can only be chosen from the catalog of the plug-in's application.
        Dim cat As Catalogo = Complemento.Aplicacion.Catalogo
        If cat Is Nothing Then
            Box.MensajeCritico("Esta aplicación no tiene ningún catálogo predeterminado. No es posible cargar complementos")
        Else
            Dim Sel As New Seleccionador(TiposBase.Libreria)
            Sel.FijarTitulos("Librería", "Seleccione la librería que contiene el complemento que quiere utilizar")
            ' The current library is passed so the selector can start on it. The library is
            ' replaced only when the selection is confirmed.
            If Sel.SeleccionarDeLista(cat.Librerias(), Me.LibreriaSeleccionada) Then
                Me.LibreriaSeleccionada = Sel.ElementoSeleccionado
            End If
        End If

    End Sub

    Private Sub picIcono_Click(sender As Object, e As EventArgs) Handles picIcono.Click
        SeleccionarIcono()
    End Sub

    Private Sub SeleccionarIcono()
        Using Ventana As New OpenFileDialog
            Ventana.DefaultExt = "bmp"
            If Ventana.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' A cancelled dialog leaves the icon unchanged.
                Icono = Repositorio.FrmRepositorio.LoadBitmap(Ventana.FileName)
            End If
        End Using
    End Sub

    Dim _Icono As Bitmap
    Public Property Icono() As Bitmap
        Get
            Return Me._Icono
        End Get
        Set(ByVal value As Bitmap)
            ' The field keeps Nothing while the picture shows a 24 by 24 copy of the default
            ' image. Reading Icono therefore still distinguishes "no custom icon" from a chosen
            ' one.
            _Icono = value
            If value Is Nothing Then
                picIcono.Image = New Bitmap(Complemento.IcoComplemento, 24, 24)
            Else
                picIcono.Image = value
            End If
        End Set
    End Property

    Private Sub btnLogoPredeterminado_Click(sender As Object, e As EventArgs) Handles btnLogoPredeterminado.Click
        Icono = Nothing
    End Sub

    Private Sub btnSeleccionar_Click(sender As Object, e As EventArgs) Handles btnSeleccionar.Click
        SeleccionarIcono()
    End Sub

    Private Sub btnProbar_Click(sender As Object, e As EventArgs) Handles btnProbar.Click
        ' These checks repeat the enable rule in ActualizarBotonProbar, so a click does nothing
        ' without a library and a method.
        If (Me.LibreriaSeleccionada Is Nothing) Then
            Exit Sub
        End If
        If (Me.MetodoSeleccionado = String.Empty) Then
            Exit Sub
        End If
        Try
            ' Runs the selected method immediately. Any exception is reported to the user with its
            ' message and object instead of propagating.
            Me.LibreriaSeleccionada.Ejecutar(Me.MetodoSeleccionado)
        Catch ex As Exception
            Dim s As New System.Text.StringBuilder
            s.AppendLine("Se ha producido un error al ejecutar el complemento.")
            s.AppendLine()
            s.AppendLine("Mensaje: " & ex.Message)
            Box.MensajeCritico(s.ToString, ex)
        End Try

    End Sub

    Private Sub cboMetodos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMetodos.SelectedIndexChanged
        Me.ActualizarBotonProbar()
    End Sub

    Private Sub ActualizarBotonProbar()
        ' Called from both property setters and the list's selection event, so the button follows
        ' every way the library or method can change.
        btnProbar.Enabled = (Me.LibreriaSeleccionada IsNot Nothing) AndAlso (Me.MetodoSeleccionado <> String.Empty)
    End Sub
End Class
End Namespace
