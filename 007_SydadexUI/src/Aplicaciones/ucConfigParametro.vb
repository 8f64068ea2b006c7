' Edits one panel-action parameter as either a typed constant or a linked query object. A checkbox
' switches the combo between free text and a list. The list holds the main query's objects plus
' two special items: one for a column from another query, and one that opens a picker. The
' constructor loads the parameter, Guardar writes it back, and only the ColumnaSeleccionada setter
' rebuilds the special items and the selection.
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Aplicaciones

Namespace Aplicaciones
Friend Class ucConfigParametro
    Inherits System.Windows.Forms.UserControl

    Private PanelBase As BI.Aplicaciones.Panel
    Private ParametroAccionPanel As ParametroAccionPanel

    Public Sub New(ByVal p As ParametroAccionPanel)
        InitializeComponent()

        Me.ParametroAccionPanel = p
        PanelBase = p.AccionPanel.AccionesPanel.Panel

        lblNombreParametro.Text = p.Nombre
        Me.ToolTip1.SetToolTip(lblNombreParametro, p.Nombre)
        ' Constante must be set before the constant text is loaded, because its setter clears the
        ' combo's text.
        Constante = Me.ParametroAccionPanel.EsConstante
        Me.chkConstante.Enabled = True
        If Constante Then
            cboParametros.Text = Me.ParametroAccionPanel.ValorConstante
        Else
            Me.ColumnaSeleccionada = Me.ParametroAccionPanel.ObjetoConsulta
        End If
        Me.Dock = DockStyle.Top
    End Sub

    Public Sub Guardar()
        ' Only the value for the current mode is written; the other value stays on the parameter
        ' untouched.
        ParametroAccionPanel.EsConstante = Constante
        If Constante Then
            ParametroAccionPanel.ValorConstante = cboParametros.Text
        Else
            ParametroAccionPanel.ObjetoConsulta = ColumnaSeleccionada
        End If
    End Sub

#Region " EsConstante "

    Public Property Constante() As Boolean
        Get
            Return Me.chkConstante.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.chkConstante.Checked = Value
            ' Constant mode takes typed text. Link mode lists the main query's objects, then goes
            ' through ColumnaSeleccionada so the special items are added.
            If Value Then
                cboParametros.DropDownStyle = ComboBoxStyle.DropDown
                cboParametros.Items.Clear()
                cboParametros.Text = ""
            Else
                Me.cboParametros.DropDownStyle = ComboBoxStyle.DropDownList
                cboParametros.Items.Clear()
                For Each o As ObjetoConsulta In PanelBase.ConsultaPrincipal.ObjetosConsulta
                    cboParametros.Items.Add(New ColumnaComboItem(o))
                Next
                Me.ColumnaSeleccionada = Nothing

            End If
        End Set

    End Property

    Private Sub chkConstante_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkConstante.CheckedChanged
        Me.Constante = Me.chkConstante.Checked
    End Sub

    ''' <summary>
    ''' A disabled checkbox means the parameter may only be constant; setting True also ticks the
    ''' box, which switches to constant mode through CheckedChanged.
    ''' </summary>
    Public Property SoloContante() As Boolean
        Get
            Return Not Me.chkConstante.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Me.chkConstante.Enabled = Not Value
            If Value Then Me.chkConstante.Checked = True
        End Set
    End Property
#End Region

#Region " Columna seleccionada "

    ''' <summary>
    ''' The handler is bound to this field, so clearing it detaches the handler while the combo is
    ''' rebuilt. It stays Nothing until ColumnaSeleccionada is first set.
    ''' </summary>
    Private WithEvents cboEvents As ComponentFactory.Krypton.Toolkit.KryptonComboBox

    Private Sub cboParametros_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEvents.SelectedIndexChanged
        If Me.cboParametros.SelectedItem Is Nothing Then Return
        ' The picker searches all of the report's panels. On cancel, reassigning the current value
        ' rebuilds the list and reselects the previous item, so the picker entry does not stay
        ' chosen.
        If Me.cboParametros.SelectedItem Is Me.ColumnaSeleccionar Then
            Dim sel As New Comun.Seleccionador(TiposBase.ObjetoConsulta)
            sel.FijarTitulos("Seleccione una columna", "Seleccione el objeto con el que se vinculará este parámetro.")
            sel.AdmitirCarpetas = False
            If sel.SeleccionarObjetoConsulta(PanelBase.Informe.Paneles, Me.ColumnaSeleccionada) Then
                Me.ColumnaSeleccionada = sel.ElementoSeleccionado
            Else
                Me.ColumnaSeleccionada = Me.ColumnaSeleccionada
            End If
        Else
            Dim col As ColumnaComboItem = Me.cboParametros.SelectedItem
            Me.ColumnaSeleccionada = col.objetoConsulta
        End If
    End Sub

    Friend Function ObjetoConsultaSeleccionado() As ObjetoConsulta
        ' Returns Nothing when nothing is selected, and also for the picker entry, whose object is
        ' Nothing.
        Dim col As ColumnaComboItem = TryCast(Me.cboParametros.SelectedItem, ColumnaComboItem)
        If col Is Nothing Then Return Nothing
        Return col.objetoConsulta

    End Function

    ''' <summary>
    ''' Both special items are created once and reused; each rebuild removes them and adds them back
    ''' after the main query's objects.
    ''' </summary>
    Private ColumnaSeleccionar As New ColumnaComboItem
    Private ColumnaExterna As New ColumnaComboItem
    Private _ColumnaSeleccionada As BI.Consultas.ObjetoConsulta
    Public Property ColumnaSeleccionada() As BI.Consultas.ObjetoConsulta
        Get
            Return _ColumnaSeleccionada
        End Get
        Set(ByVal Value As BI.Consultas.ObjetoConsulta)

            Me.cboEvents = Nothing
            _ColumnaSeleccionada = Value

            If cboParametros.Items.Contains(ColumnaExterna) Then cboParametros.Items.Remove(ColumnaExterna)
            If cboParametros.Items.Contains(ColumnaSeleccionar) Then cboParametros.Items.Remove(ColumnaSeleccionar)

            ' Example: main query objects A and B with a value X from another query give the list
            ' A, B, "X (consulta externa)", then the picker entry, with X's item selected.
            If Not Value Is Nothing AndAlso Value.Consulta IsNot PanelBase.ConsultaPrincipal Then
                ColumnaExterna.objetoConsulta = Value
                cboParametros.Items.Add(ColumnaExterna)
            End If
            cboParametros.Items.Add(ColumnaSeleccionar)

            If Value Is Nothing Then
                Me.cboParametros.SelectedItem = Nothing
            Else
                For Each col As ColumnaComboItem In Me.cboParametros.Items
                    If col.objetoConsulta Is Value Then Me.cboParametros.SelectedItem = col
                Next
            End If
            cboEvents = cboParametros
        End Set
    End Property


    Private Class ColumnaComboItem
        Friend objetoConsulta As ObjetoConsulta
        ''' <summary>
        ''' Stays True for the two special items built without an object, which is what adds the
        ''' external-query suffix.
        ''' </summary>
        Private otraConsulta As Boolean = True
        Public Sub New()

        End Sub
        Public Sub New(ByVal oc As ObjetoConsulta)
            Me.objetoConsulta = oc
            Me.otraConsulta = False
        End Sub
        Public Overrides Function ToString() As String
            If Me.objetoConsulta Is Nothing Then Return "Seleccionar columna de otra consulta..."
            If Not Me.otraConsulta Then
                Return Me.objetoConsulta.Nombre
            Else
                Return Me.objetoConsulta.Nombre & " (consulta externa)"
            End If
        End Function
    End Class

#End Region

End Class
End Namespace
