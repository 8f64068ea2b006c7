' Edits one relation between a child table (Tabla1) and a parent table (Tabla2). The constructor
' copies the relation's stored values into the controls, and Aceptar copies them back only after
' validation passes. Two checkbox tree views list each table's fields, and their checked nodes are
' the join fields. Checking a node, or picking a table, regenerates the WHERE text and the name
' whenever the matching automatic option is on. The check and SQL buttons first call Aceptar, so
' the relation holds the form's validated values before its check SQL is run or shown.
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Controles

Namespace Catalogos
<Sydadex.UI.Comun.attBingoForm(TiposBase.Relacion, "Relación", "Defina esta relación entre las 2 tablas.", FormBorderStyle.FixedSingle)> _
Partial Friend Class FrmRelacion
    Implements IBingoForm


    ''' <summary>
    ''' The trees are configured and docked before the tables are assigned, and the tables are
    ''' assigned before the Campos setters walk the tree nodes. The stored WHERE clause is loaded
    ''' last, so it replaces any text regenerated while the fields and options were being set.
    ''' </summary>
    Sub New(ByVal miRelacion As Sydadex.BI.Catalogos.Relacion)
        Me.InitializeComponent()
        Me.Relacion = miRelacion
        Me.miUIRelacion = Relacion.UI
        tvCamposTabla1.CheckBoxes = True
        tvCamposTabla2.CheckBoxes = True

        tvCamposTabla1.Dock = DockStyle.Fill
        tvCamposTabla2.Dock = DockStyle.Fill

        tvCamposTabla1.ShowRootLines = False
        tvCamposTabla2.ShowRootLines = False
        Me.panelTabla1.Panel.Controls.Add(tvCamposTabla1)
        Me.panelTabla2.Panel.Controls.Add(tvCamposTabla2)


        Me.Tabla1 = Me.Relacion.Tabla1
        Me.Tabla2 = Me.Relacion.Tabla2
        Me.Campos1 = Me.Relacion.Campos1
        Me.Campos2 = Me.Relacion.Campos2

        Me.checkOuter1.Checked = Me.Relacion.RelacionExterna1
        Me.CheckOuter2.Checked = Me.Relacion.RelacionExterna2


        Me.AutoWhere = Me.Relacion.AutoWhere
        Me.AutoNombre = Me.Relacion.AutoNombre
        Me.txtNombre.Text = Me.Relacion.Nombre
        Me.synWhere.Text = Me.Relacion.ClausulaWhere

        Me.ActualizarDatosComprobacion()

    End Sub

    Dim Relacion As Sydadex.BI.Catalogos.Relacion
    Private WithEvents tvCamposTabla1 As New BingoTreeView(TiposBase.Seleccionador)
    Private WithEvents tvCamposTabla2 As New BingoTreeView(TiposBase.Seleccionador)

    Private WithEvents miUIRelacion As UIRelacion

#Region " Propiedades "


    ''' <summary>
    ''' The setter disables manual name entry while the option is on and recomputes the name right
    ''' away.
    ''' </summary>
    Public Property AutoNombre() As Boolean
        Get
            Return chkAutoNombre.Checked
        End Get
        Set(ByVal value As Boolean)
            chkAutoNombre.Checked = value
            txtNombre.Enabled = Not chkAutoNombre.Checked
            Me.ActualizarNombre()
        End Set
    End Property

    ''' <summary>
    ''' In automatic mode the WHERE editor becomes read-only and its text is rebuilt from the
    ''' checked fields.
    ''' </summary>
    Public Property AutoWhere() As Boolean
        Get
            Return chkAutoWhere.Checked
        End Get
        Set(ByVal value As Boolean)
            chkAutoWhere.Checked = value
            synWhere.ReadOnly = value
            Me.ActualizarWhere()
        End Set
    End Property

    Public Sub ActualizarDatosComprobacion()
        txtInfracciones1.Text = Relacion.Resultado1
        txtInfracciones2.Text = Relacion.Resultado2
        txtInfracciones3.Text = Relacion.Resultado3

        chkComprobar1.Checked = Relacion.Comprobar1
        chkComprobar2.Checked = Relacion.Comprobar2
        chkComprobar3.Checked = Relacion.Comprobar3

        ' With no stored check date, the box is cleared rather than showing a default value's
        ' text.
        If Relacion.FechaComprobacion = Nothing Then
            txtFechaComprobacion.Text = ""
        Else
            txtFechaComprobacion.Text = Relacion.FechaComprobacion.ToString
        End If

    End Sub

    ''' <summary>
    ''' The checks run in order: the parent table, then the child table. The field lists are only
    ''' required when the WHERE clause is automatic, because a manual clause stands alone. For
    ''' example, with AutoWhere on, both tables chosen and no parent field checked, it warns,
    ''' returns False and writes nothing.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Dim fOk As Boolean = False
        If Me.Tabla2 Is Nothing Then
            Box.MensajeExclamativo("Debe seleccionar una tabla 'padre' para esta relación.")
        ElseIf Me.Tabla1 Is Nothing Then
            Box.MensajeExclamativo("Debe seleccionar una tabla 'hijo' para esta relación.")
        ElseIf Not chkAutoWhere.Checked Then
            fOk = True
        ElseIf Me.Campos2.Count = 0 Then
            Box.MensajeExclamativo("Debe seleccionar los campos de la tabla 'padre' de esta relación.")
        ElseIf Me.Campos1.Count = 0 Then
            Box.MensajeExclamativo("Debe seleccionar los campos de la tabla 'hijo' de esta relación.")
        Else
            fOk = True
        End If

        ' Every edited value is written in one block. The name-changed notification is raised
        ' last, so listeners see the complete new state.
        If fOk Then
            Relacion.AutoNombre = Me.AutoNombre
            Relacion.Nombre = Me.txtNombre.Text

            Relacion.Tabla1 = Me.Tabla1
            Relacion.Tabla2 = Me.Tabla2

            Relacion.Campos1 = Me.Campos1
            Relacion.Campos2 = Me.Campos2

            Relacion.AutoWhere = Me.AutoWhere
            Relacion.ClausulaWhere = Me.synWhere.Text

            Relacion.RelacionExterna1 = Me.checkOuter1.Checked
            Relacion.RelacionExterna2 = Me.CheckOuter2.Checked

            Relacion.Comprobar1 = Me.chkComprobar1.Checked
            Relacion.Comprobar2 = Me.chkComprobar2.Checked
            Relacion.Comprobar3 = Me.chkComprobar3.Checked

            Relacion.RaiseNombreCambiado()

        End If

        Return fOk
    End Function

    Public Property Tabla1() As Tabla
        Get
            Return _Tabla1
        End Get
        Set(ByVal value As Tabla)
            _Tabla1 = value
            ' The tree is only repointed for a non-null table. The heading shows the table's name,
            ' or is blank when there is none.
            If _Tabla1 IsNot Nothing Then tvCamposTabla1.ElementoPadre = _Tabla1.Campos
            If value Is Nothing Then
                panelTabla1.ValuesPrimary.Heading = ""
            Else
                panelTabla1.ValuesPrimary.Heading = value.Nombre
            End If
        End Set
    End Property
    Private _Tabla1 As Tabla

    Public Property Tabla2() As Tabla
        Get
            Return _Tabla2
        End Get
        Set(ByVal value As Tabla)
            _Tabla2 = value
            If _Tabla2 IsNot Nothing Then tvCamposTabla2.ElementoPadre = _Tabla2.Campos
            If value Is Nothing Then
                panelTabla2.ValuesPrimary.Heading = ""
            Else
                panelTabla2.ValuesPrimary.Heading = value.Nombre
            End If
        End Set
    End Property
    Private _Tabla2 As Tabla

    ''' <summary>
    ''' The getter builds a new list on each call from the checked top-level nodes. The setter
    ''' checks each node exactly when its element is in the given sequence, so that sequence must
    ''' not be Nothing. Each change to Checked raises AfterCheck, which may rebuild the WHERE text.
    ''' </summary>
    Public Property Campos1() As IEnumerable(Of Sydadex.BI.Catalogos.Campo)
        Get
            Dim _Campos As New List(Of Sydadex.BI.Catalogos.Campo)
            For Each n As Sydadex.UI.Controles.BingoTreeNode In tvCamposTabla1.Nodes
                If n.Checked Then _Campos.Add(n.Elemento)
            Next
            Return _Campos
        End Get
        Set(ByVal value As IEnumerable(Of Sydadex.BI.Catalogos.Campo))
            For Each n As Sydadex.UI.Controles.BingoTreeNode In tvCamposTabla1.Nodes
                n.Checked = value.Contains(n.Elemento)
            Next
        End Set
    End Property

    Public Property Campos2() As IEnumerable(Of Sydadex.BI.Catalogos.Campo)
        Get
            Dim _Campos As New List(Of Sydadex.BI.Catalogos.Campo)
            For Each n As Sydadex.UI.Controles.BingoTreeNode In tvCamposTabla2.Nodes
                If n.Checked Then _Campos.Add(n.Elemento)
            Next
            Return _Campos
        End Get
        Set(ByVal value As IEnumerable(Of Sydadex.BI.Catalogos.Campo))
            For Each n As Sydadex.UI.Controles.BingoTreeNode In tvCamposTabla2.Nodes
                n.Checked = value.Contains(n.Elemento)
            Next
        End Set
    End Property


#End Region

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub


    ''' <summary>
    ''' Any check change in either tree rebuilds the WHERE clause, which only has an effect in
    ''' automatic mode.
    ''' </summary>
    Public Sub CheckedCambiados(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles _
        tvCamposTabla1.AfterCheck, _
        tvCamposTabla2.AfterCheck

        ActualizarWhere()
    End Sub

    Private Sub btnTabla1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeleccionarTabla1.Click
        Dim frm As New Sydadex.UI.Comun.Seleccionador(TiposBase.Tabla)
        frm.FijarTitulos("Tablas", "Seleccione una tabla de la lista")
        ' The current child table is passed as the initial selection. The name and WHERE are
        ' refreshed after the dialog even when it is cancelled.
        If frm.SeleccionarDeLista(Relacion.Catalogo.Tablas, Me.Tabla1) Then
            Dim t As Tabla = frm.ElementoSeleccionado
            If t IsNot Nothing Then
                ' The candidate child is rejected when the current parent can already reach it,
                ' because linking them would close a cycle. The previous table is kept.
                If Me.Tabla2 IsNot Nothing AndAlso Me.Tabla2.SePuedeLlegarA(t) Then
                    Box.MensajeCritico("Esta relación formaría un bucle.")
                Else
                    Me.Tabla1 = t
                End If
            End If
        End If
        ActualizarNombre()
        ActualizarWhere()
    End Sub

    Private Sub btnTabla2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeleccionarTabla2.Click
        Dim frm As New Sydadex.UI.Comun.Seleccionador(TiposBase.Tabla)
        frm.FijarTitulos("Tablas", "Seleccione una tabla de la lista")
        If frm.SeleccionarDeLista(Relacion.Catalogo.Tablas, Me.Tabla2) Then
            Dim t As Tabla = frm.ElementoSeleccionado
            If t IsNot Nothing Then
                ' The candidate parent is rejected when it can reach the current child.
                If t.SePuedeLlegarA(Me.Tabla1) Then
                    Box.MensajeCritico("Esta relación formaría un bucle.")
                Else
                    Me.Tabla2 = t
                End If
            End If
        End If
        ActualizarNombre()
        ActualizarWhere()
    End Sub

    Public Sub ActualizarNombre()
        If chkAutoNombre.Checked Then
            ' The name is derived only from the two tables, either of which may be Nothing here.
            txtNombre.Text = Sydadex.BI.Catalogos.Relacion.CalcularNombre(Me.Tabla1, Me.Tabla2)
        End If
    End Sub

    Public Sub ActualizarWhere()
        If chkAutoWhere.Checked Then
            ' The clause is derived from the checked fields of both trees. The automatic text
            ' replaces whatever was typed.
            Me.synWhere.Text = Sydadex.BI.Catalogos.Relacion.CalcularWhere(Me.Campos1, Me.Campos2)
        End If
    End Sub


    Private Sub chkAutoNombre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoNombre.CheckedChanged
        ' Assigning the property to itself re-runs the setter's side effects. A CheckBox raises
        ' CheckedChanged only when its value actually changes, so this does not recurse.
        Me.AutoNombre = Me.AutoNombre
    End Sub

    Private Sub chkAutoWhere_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoWhere.CheckedChanged
        Me.AutoWhere = Me.AutoWhere
    End Sub

    ''' <summary>
    ''' Aceptar's result is ignored. When validation passes, the relation receives the current form
    ''' values before the check runs. The wait cursor is set on the hosting form for the duration of
    ''' the check.
    ''' </summary>
    Private Sub btnComprobarRelacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnComprobarRelacion.Click
        Me.Aceptar()
        If Me.Relacion.RelacionComprobable Then
            Me.ParentForm.Cursor = Cursors.WaitCursor
            Me.Relacion.ComprobarRelacion()
            Me.ActualizarDatosComprobacion()
            Me.ParentForm.Cursor = Cursors.Default
        Else
            Box.MensajeExclamativo("No se ha definido ninguna regla de coprobación en esta relación.")
        End If
    End Sub

    Private Sub btnVerSql1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerSql1.Click
        Me.Aceptar()
        ' The viewer shows the relation's check SQL built from the values just accepted, and Using
        ' disposes it after it closes.
        Using frmCodigo As New FrmVerTexto(Me.Relacion.SQLComprobacion1, False)
            frmCodigo.Abrir("Sentencia SQL", "Esta es la sentencia que se ejecutará para comprobar la relación")
        End Using
    End Sub

    Private Sub btnVerSql2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerSql2.Click
        Me.Aceptar()
        Using frmCodigo As New FrmVerTexto(Me.Relacion.SQLComprobacion2, False)
            frmCodigo.Abrir("Sentencia SQL", "Esta es la sentencia que se ejecutará para comprobar la relación")
        End Using
    End Sub

    Private Sub btnVerSQL3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerSQL3.Click
        Me.Aceptar()
        Using frmCodigo As New FrmVerTexto(Me.Relacion.SQLComprobacion3, False)
            frmCodigo.Abrir("Sentencia SQL", "Esta es la sentencia que se ejecutará para comprobar la relación")
        End Using
    End Sub

    ''' <summary>
    ''' Each help icon keeps its explanatory text in its Tag and shows it on click.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Box.MensajeInfo(PictureBox1.Tag)
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Box.MensajeInfo(PictureBox2.Tag)
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Box.MensajeInfo(PictureBox3.Tag)
    End Sub
End Class
End Namespace
