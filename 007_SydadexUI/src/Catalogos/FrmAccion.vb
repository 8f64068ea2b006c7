' Edits one business action (Accion). The constructor copies its fields into text boxes and limits
' the code boxes to the backing table's column lengths. Aceptar writes every box back, so the
' Accion changes only when Aceptar runs. Parameters from the list can be inserted into the text
' boxes as "[Nombre]". Dragging places one in the box it is dropped on, and double-clicking places
' one in the code box of the selected tab; both paths use AgregarTexto.
Option Explicit On
Imports Sydadex.BI.Catalogos, Sydadex.BI.Core,
        Sydadex.UI.Comun, Sydadex.UI.Controles,
        ComponentFactory.Krypton.Toolkit
Namespace Catalogos
<attBingoForm(TiposBase.Accion, "Acción de negocio", "Defina las características de esta acción de negocio")> _
Friend Class FrmAccion : Implements IBingoForm

    Private Accion As Accion
    Sub New(ByVal a As Accion)
        ' Checked before InitializeComponent, so a missing action fails before any controls are
        ' built.
        If a Is Nothing Then Throw New ArgumentNullException("a")
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Accion = a
        txtNombre.Text = a.Nombre
        txtDescripcion.Text = a.Descripcion
        txtCodigo.Text = a.Codigo
        txtCodigoInsert.Text = a.CodigoInsert
        txtCodigoDelete.Text = a.CodigoDelete
        txtDescCorta.Text = a.DescripcionCorta

        Dim bn As New Controles.BingoListBox(Me.KryptonListBox1)
        bn.ElementoPadre = Me.Accion
        ' Assigning the inner ListBox to the WithEvents field is what connects its DoubleClick to
        ' KryptonListBox1_DoubleClick.
        Me.ParamatrosListBox = Me.KryptonListBox1.ListBox
        Me.TabControl1.SelectedPage = Me.TabUpdate

        ' Taking MaxLength from the schema stops the boxes from accepting text longer than the
        ' columns can store.
        Dim tac As Sydadex.BI.SydadexService.dsBingo.BI_ACCIONESDataTable = a.DataRow.Table
        Me.txtCodigoInsert.MaxLength = tac.CODIGO_INSERTColumn.MaxLength
        Me.txtCodigoDelete.MaxLength = tac.CODIGO_DELETEColumn.MaxLength
        Me.txtCodigo.MaxLength = tac.CODIGOColumn.MaxLength

    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar

        Me.Accion.Nombre = Me.txtNombre.Text
        Me.Accion.Descripcion = txtDescripcion.Text
        Me.Accion.Codigo = txtCodigo.Text
        Me.Accion.CodigoInsert = txtCodigoInsert.Text
        Me.Accion.CodigoDelete = txtCodigoDelete.Text
        Me.Accion.DescripcionCorta = txtDescCorta.Text
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Private Sub txtCodigo_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtCodigo.DragDrop, txtDescCorta.DragDrop, txtCodigoInsert.DragDrop, txtCodigoDelete.DragDrop
        Dim txt As KryptonTextBox = sender
        ' Drop coordinates arrive in screen space; converting them lets the caret move to the
        ' character under the pointer before the text is inserted.
        Dim clientPoint As Point = txt.PointToClient(New Point(e.X, e.Y))
        Dim pos As Integer = txt.GetCharIndexFromPosition(clientPoint)

        txt.SelectionStart = pos
        txt.SelectionLength = 0

        'insert text  
        If e.Data.GetDataPresent(GetType(Parametro)) Then
            Dim p As Parametro = e.Data.GetData(GetType(Parametro))
            AgregarTexto("[" & p.Nombre & "]", txt)
        End If
    End Sub
    Private Sub txtCodigo_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtCodigo.DragOver, txtDescCorta.DragOver, txtCodigoInsert.DragOver, txtCodigoDelete.DragOver
        ' Only Parametro data gets the Copy effect; other data keeps the default effect, so it
        ' cannot be dropped.
        If e.Data.GetDataPresent(GetType(Parametro)) Then e.Effect = DragDropEffects.Copy
    End Sub
    Private Sub AgregarTexto(ByVal s As String, ByVal txt As KryptonTextBox)
        ' Clearing the selection first makes the new text replace any selected text and leaves
        ' SelectionStart at the insertion point.
        txt.SelectedText = ""
        Dim start As Integer = txt.SelectionStart
        txt.SelectedText = s
        ' Leaves the caret after the inserted text, or one step back, just before the closing ")",
        ' when the text ends with one.
        txt.SelectionStart = start + s.Length

        If s.EndsWith(")", StringComparison.OrdinalIgnoreCase) Then txt.SelectionStart -= 1
        txt.Focus()
    End Sub

    Private Sub TabPage2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabInsert.Click

    End Sub

    Private Sub KryptonListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ParamatrosListBox.DoubleClick
        Dim lstItm As BingoListItem = Me.KryptonListBox1.SelectedItem
        Dim txt As KryptonTextBox

        ' The selected tab picks the target: the Insert page fills txtCodigoInsert, the Delete
        ' page fills txtCodigoDelete, and any other page fills txtCodigo.
        If Me.TabControl1.SelectedPage Is TabInsert Then
            txt = txtCodigoInsert
        ElseIf Me.TabControl1.SelectedPage Is TabDelete Then
            txt = txtCodigoDelete
        Else
            txt = txtCodigo
        End If

        ' A double-click with nothing selected inserts nothing.
        If Not lstItm Is Nothing Then
            Dim p As Parametro = (lstItm.Elemento)
            AgregarTexto("[" & p.Nombre & "]", txt)

        End If
    End Sub

    Private WithEvents ParamatrosListBox As ListBox
End Class
End Namespace
