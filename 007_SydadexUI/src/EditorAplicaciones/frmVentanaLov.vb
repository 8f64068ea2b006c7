' Shows a value-picking dialog filled from the list of values of a catalog object or a query
' object, with a search box that filters as the user types. Each filter run goes through
' BuscarTexto, which rebuilds the list as display strings and keeps the previous selection if it
' is still listed. It also remembers the search text and its matches, so that a longer search can
' narrow that result. The host reads the choice through ValorSeleccionado, and a double-click
' accepts through the parent form.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos
Imports Sydadex.Framework.General
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Consultas

#Region "Namespaces"
Namespace EditorAplicaciones
<attBingoForm(TiposBase.Opciones, "Seleccionar valor", "Seleccione un valor de la lista.", FormBorderStyle.Sizable)>
Partial Friend Class frmVentanaLov
	Implements IBingoForm

	Private lov As ArrayList

	''' <summary>
	''' Exposes the inner list box of the Krypton control so that its DoubleClick can be handled
	''' with Handles.
	''' </summary>
	Private WithEvents ListBox As ListBox

	Sub New(ByVal obj As Objeto, ByVal valor As String)
		'Llamada necesaria para el Diseñador de Windows Forms.
		InitializeComponent()
		'Agregue cualquier inicialización después de la llamada a InitializeComponent().

		ListBox = KryptonListBox1.ListBox
		If Not obj Is Nothing Then
			Me.lblValorSeleccionado.Text = obj.Nombre & ":"
			Me.ListaValores = obj.ListaValores

			' The list is already filled at this point, so the incoming value is preselected only
			' if its display string was loaded.
			If Me.KryptonListBox1.Items.Contains(valor) Then Me.KryptonListBox1.SelectedItem = valor

			Me.txtBuscar.Focus()
		Else
			' With no source object the dialog stays empty, and the list and search box are
			' disabled.
			Deshabilitar()
		End If
	End Sub

	Sub New(ByVal oc As ObjetoConsulta, ByVal valor As String)
		'Llamada necesaria para el Diseñador de Windows Forms.
		InitializeComponent()
		'Agregue cualquier inicialización después de la llamada a InitializeComponent().

		ListBox = KryptonListBox1.ListBox
		If Not oc Is Nothing Then
			Me.lblValorSeleccionado.Text = oc.Nombre & ":"
			Me.ListaValores = oc.Lov

			If Me.KryptonListBox1.Items.Contains(valor) Then Me.KryptonListBox1.SelectedItem = valor

			Me.txtBuscar.Focus()
		Else
			Deshabilitar()
		End If
	End Sub

	Private Sub Deshabilitar()
		Me.KryptonListBox1.Enabled = False
		Me.txtBuscar.Enabled = False
	End Sub

	Friend Function ValorSeleccionado() As String
		' A selection of none or of several items both yield an empty string.
		If Me.KryptonListBox1.SelectedItems.Count <> 1 Then
			Return String.Empty
		Else
			Return Me.KryptonListBox1.SelectedItem
		End If
	End Function


	Public Property ListaValores As IEnumerable(Of Object)
		Set(value As IEnumerable(Of Object))
			' Assigning the same reference again does nothing, so the current filter and selection
			' are kept.
			If value Is ListaValores Then Return
			Me._ListaValores = value

			Me.KryptonListBox1.Items.Clear()
			If Not value Is Nothing Then
				BuscarTexto("")
			End If

		End Set
		Get
			Return _ListaValores
		End Get

	End Property

	Private _ListaValores As System.Collections.Generic.IEnumerable(Of Object)

	Private UltimoTextoBuscado As String
	Private Sub BuscarTexto(texto As String)
		Dim valorActual As String = Me.ValorSeleccionado
		Dim ars As New ArrayList

		' The previous matches are narrowed only when the new text contains the old text and the
		' previous scan was not cut off. For example, if "ma" gave 120 hits, then "mar" tests only
		' those 120.
		If UltimoTextoBuscado <> "" AndAlso texto.Contains(UltimoTextoBuscado) AndAlso UltimosValoresSeleccionados.Count <= 5000 Then
			' el usuario había buscado parte del mismo texto.
			For Each obj As Object In UltimosValoresSeleccionados
				Dim strObj As String = obj.ToString
				If Me.ContieneTexto(texto, strObj) Then ars.Add(obj)
			Next
		Else
			For Each he As Object In ListaValores

				Dim str As String = he.ToString
				If ContieneTexto(texto, str) Then ars.Add(he)
				' The full scan stops at 5001 matches, which also keeps the cached result out of
				' the narrowing path above.
				If ars.Count > 5000 Then
					Exit For

				End If
			Next
		End If

		' This is set before txtBuscar.Text is written below, so the TextChanged event that the
		' write raises is ignored and does not search again.
		UltimoTextoBuscado = texto

		Dim str2 As String
		Me.KryptonListBox1.Items.Clear()
		For Each he As Object In ars
			str2 = Cadena.EnCadena(he)
			' Dates are shown in short date form instead of the Cadena.EnCadena text.
			If he.GetType Is GetType(Date) Then
				str2 = CType(he, DateTime).ToShortDateString
			End If
			Me.KryptonListBox1.Items.Add(str2)
			If str2 = valorActual Then
				Me.KryptonListBox1.SelectedItem = str2
			End If
		Next
		Me.txtBuscar.Text = texto

		UltimosValoresSeleccionados = ars
	End Sub

	Private UltimosValoresSeleccionados As New System.Collections.ArrayList

	''' <summary>
	''' Every space-separated word must appear in the text, ignoring case. For example, "ana lo"
	''' matches "Lopez, Ana". An empty search splits into one empty word, which matches everything.
	''' </summary>
	Private Function ContieneTexto(TextoBuscado As String, Texto As String) As Boolean
		Dim ærs As String() = TextoBuscado.ToLower.Split(" ")

		For Each str As String In ærs
			If Not Texto.ToLower.Contains(str) Then Return False
		Next
		Return True
	End Function

	Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
		Return True
	End Function

	Public Sub Cancelar() Implements IBingoForm.Cancelar
		'La clase padre hará todo el trabajo.
	End Sub

	''' <summary>
	''' A double-click accepts the dialog through the hosting FrmBasico when there is a parent form.
	''' </summary>
	Private Sub KryptonListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox.DoubleClick
		Dim frm As FrmBasico = Me.ParentForm
		If Not frm Is Nothing Then
			frm.AceptarCambios()
		End If
	End Sub


	Private Sub txtBuscar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
		If txtBuscar.Text = UltimoTextoBuscado Then Exit Sub
		BuscarTexto(txtBuscar.Text)
	End Sub

	Private Sub frmVentanaLov_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ParentChanged
		' Once the control sits in a form, focus moves to the search box so that typing filters at
		' once.
		If Not Me.ParentForm Is Nothing Then
			Me.ParentForm.ActiveControl = Me.txtBuscar
			Me.txtBuscar.Focus()
		End If
	End Sub
End Class
End Namespace
#End Region
