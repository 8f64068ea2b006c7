' A user control edits one dependency that filters from an origin panel to a destination panel. On
' load it copies the dependency's flags, panels and name into the controls, and Aceptar writes
' them back once validation passes. Assigning PanelOrigen rebuilds two checkbox trees from the
' origin panel's main query. A checked node means its element is not an exception of the
' dependency. The two buttons pick panels from the report's panel list, and the auto-name checkbox
' builds the name from both panel names.
Namespace Aplicaciones
<UI.Comun.attBingoForm(BI.Core.TiposBase.Dependencia, "Propiedades de dependencia", "Una dependencia establece un filtro desde un panel hacia otro panel. Defina las características de esta dependencia.")> Friend Class FrmDependencia
    Inherits System.Windows.Forms.UserControl
    Implements UI.Comun.IBingoForm


    ''' <summary>
    ''' The dependency being edited; Load reads it into the controls and Aceptar writes the results
    ''' back to it.
    ''' </summary>
    Dim Dependencia As BI.Aplicaciones.Dependencia

    Public Sub New(ByVal miDependencia As BI.Aplicaciones.Dependencia)
        ' Llamada necesaria para el diseñador.
        Dependencia = miDependencia
        InitializeComponent()

    End Sub

    Dim _PanelOrigen As BI.Aplicaciones.Panel

    Public Property PanelOrigen() As BI.Aplicaciones.Panel
        Get
            Return _PanelOrigen
        End Get
        Set(ByVal value As BI.Aplicaciones.Panel)
            ' Both trees are cleared on every assignment, so picking another origin drops any
            ' unsaved checks made for the previous panel's elements.
            _PanelOrigen = value
            Me.tvFiltros.Nodes.Clear()
            Me.tvObjetosConsulta.Nodes.Clear()
            If value Is Nothing Then
                Me.txtOrigen.Text = ""
            Else
                Me.txtOrigen.Text = PanelOrigen.Nombre
                Dim nodo As NodoExcepcion
                For Each objetoconsulta As BI.Consultas.ObjetoConsulta In value.ConsultaPrincipal.ObjetosConsulta
                    ' Only dimension objects of the main query are offered as exceptions; other
                    ' query objects get no node.
                    If objetoconsulta.EsDimension Then
                        nodo = New NodoExcepcion(objetoconsulta)
                        nodo.Checked = Not Dependencia.EsExcepcion(objetoconsulta)
                        Me.tvObjetosConsulta.Nodes.Add(nodo)
                    End If
                Next
                ' Only the direct sub-filters of the query's root filter are listed; deeper nested
                ' filters get no node.
                For Each filtroconsulta As BI.Consultas.FiltroConsulta In value.ConsultaPrincipal.FiltrosConsulta.SubFiltrosConsultas
                    nodo = New NodoExcepcion(filtroconsulta)
                    nodo.Checked = Not Dependencia.EsExcepcion(filtroconsulta)
                    Me.tvFiltros.Nodes.Add(nodo)
                Next

            End If
        End Set
    End Property

    Dim _PanelDestino As BI.Aplicaciones.Panel
    Public Property PanelDestino() As BI.Aplicaciones.Panel
        Get
            Return _PanelDestino
        End Get
        Set(ByVal value As BI.Aplicaciones.Panel)
            _PanelDestino = value
            If value Is Nothing Then
                Me.txtDestino.Text = ""
            Else
                Me.txtDestino.Text = PanelDestino.Nombre
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns False and shows a message when the name is empty or either panel is unset; otherwise
    ''' it applies every field and returns True.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements UI.Comun.IBingoForm.Aceptar
        Aceptar = False
        If Me.txtNombre.Text = "" Then
            Comun.Box.MensajeExclamativo("Debe especificar un nombre para esta dependencia")
        ElseIf PanelOrigen Is Nothing Or PanelDestino Is Nothing Then
            Comun.Box.MensajeExclamativo("Debe especificar un panel de origen y uno de destino para esta dependencia")
        Else
            Dependencia.AutoNombre = Me.chkAutoNombre.Checked
            Dependencia.Nombre = Me.txtNombre.Text
            Dependencia.SoloHastaDestino = Me.chkSoloDestino.Checked
            Dependencia.SoloSiOrigenVisible = Me.chkSoloVisible.Checked
            Dependencia.Origen = PanelOrigen
            Dependencia.Destino = PanelDestino
            ' Syncs exceptions with the checkboxes: a checked node removes any exception, and an
            ' unchecked one adds it only when it is not already one, so no duplicate is added.
            For Each nodoObjeto As NodoExcepcion In Me.tvObjetosConsulta.Nodes
                Dim objetodeconsulta As BI.Consultas.ObjetoConsulta = nodoObjeto.Elemento
                If nodoObjeto.Checked Then
                    Dependencia.EliminaExcepcion(objetodeconsulta)
                ElseIf Not nodoObjeto.Checked And Not Dependencia.EsExcepcion(objetodeconsulta) Then
                    Dependencia.NuevaExcepcion(objetodeconsulta)
                End If
            Next

            For Each nodofiltro As NodoExcepcion In Me.tvFiltros.Nodes
                Dim filtroconsulta As BI.Consultas.FiltroConsulta = nodofiltro.Elemento
                If nodofiltro.Checked Then
                    Dependencia.EliminaExcepcion(filtroconsulta)
                ElseIf Not nodofiltro.Checked And Not Dependencia.EsExcepcion(filtroconsulta) Then
                    Dependencia.NuevaExcepcion(filtroconsulta)
                End If
            Next


            ' Called after both trees have been applied to the dependency.
            Dependencia.LimpiarExcepciones()
            Return True
        End If

    End Function

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dependencia.LimpiarExcepciones()
        Me.chkSoloDestino.Checked = Dependencia.SoloHastaDestino
        Me.chkSoloVisible.Checked = Dependencia.SoloSiOrigenVisible
        Me.tvObjetosConsulta.CheckBoxes = True
        Me.tvFiltros.CheckBoxes = True
        ' Both trees use the repository's 16-pixel image list, which matches the indices
        ' NodoExcepcion gets from BuscarImageIndex.
        Me.tvFiltros.ImageList = CType(Dependencia.Repo.UI, Repositorio.UIRepo).ImageList16
        Me.tvObjetosConsulta.ImageList = CType(Dependencia.Repo.UI, Repositorio.UIRepo).ImageList16
        ' Assigned through the properties rather than the fields, so the text boxes and both trees
        ' are filled.
        Me.PanelOrigen = Dependencia.Origen
        Me.PanelDestino = Dependencia.Destino
        Me.txtNombre.Text = Dependencia.Nombre
        ' Set last so that, if this check changes the box, CheckedChanged builds the name from
        ' panels that are already loaded and replaces the name set just above.
        Me.chkAutoNombre.Checked = Dependencia.AutoNombre


    End Sub

    ''' <summary>
    ''' Tree node that keeps the query object or filter it stands for, with its repository icon and
    ''' its name as text.
    ''' </summary>
    Private Class NodoExcepcion
        Inherits TreeNode
        Friend Elemento As BI.Core.ClaseBase

        Public Sub New(ByVal b As BI.Core.ClaseBase)
            Elemento = b
            Dim indice As Integer
            indice = CType(Elemento.Repo.UI, Repositorio.UIRepo).BuscarImageIndex(Elemento)
            Me.ImageIndex = indice
            Me.SelectedImageIndex = indice
            Me.Text = Elemento.Nombre
        End Sub

        Public Overrides Function ToString() As String
            Return Elemento.Nombre
        End Function
    End Class


    ''' <summary>
    ''' Does nothing, so none of the control's edits are applied to the dependency.
    ''' </summary>
    Public Sub Cancelar() Implements UI.Comun.IBingoForm.Cancelar

    End Sub

    Private Sub btnOrigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrigen.Click
        Dim frm As New UI.Comun.Seleccionador(BI.Core.TiposBase.Panel)
        frm.FijarTitulos("Panel", "Seleccione un panel de la lista")
        frm.AdmitirCarpetas = False
        frm.AdmitirNulo = False
        ' The current origin is passed as the starting selection; folders and an empty choice are
        ' not allowed.
        If frm.Seleccionar(Dependencia.Dependencias.Informe.Paneles, PanelOrigen) Then
            Me.PanelOrigen = frm.ElementoSeleccionado
        End If
    End Sub


    Private Sub btnDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDestino.Click
        Dim frm As New UI.Comun.Seleccionador(BI.Core.TiposBase.Panel)
        frm.FijarTitulos("Panel", "Seleccione un panel de la lista")
        frm.AdmitirCarpetas = False
        frm.AdmitirNulo = False
        If frm.Seleccionar(Dependencia.Dependencias.Informe.Paneles, PanelDestino) Then
            ' Unlike the origin, this setter only updates the text box and leaves the trees
            ' untouched.
            Me.PanelDestino = frm.ElementoSeleccionado
        End If
    End Sub

    Private Sub chkAutoNombre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoNombre.CheckedChanged
        ' While auto-naming is on, the name box is disabled and shows a generated name. For
        ' example, origin "Ventas" with no destination gives "Ventas --> ¿?".
        Me.txtNombre.Enabled = Not Me.chkAutoNombre.Checked
        If Me.chkAutoNombre.Checked Then
            Dim initPanelO As String = "¿?"
            Dim initPanelD As String = "¿?"
            If Not PanelOrigen Is Nothing Then
                initPanelO = PanelOrigen.Nombre
            End If
            If Not PanelDestino Is Nothing Then
                initPanelD = PanelDestino.Nombre
            End If
            Me.txtNombre.Text = initPanelO & " --> " & initPanelD
        End If
    End Sub

    ''' <summary>
    ''' Empty paint handler; the label draws normally.
    ''' </summary>
    Private Sub Label2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label2.Paint

    End Sub

    Private Sub Label5_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

End Class
End Namespace
