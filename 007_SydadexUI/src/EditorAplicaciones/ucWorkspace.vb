Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core

Namespace EditorAplicaciones
''' <summary>
''' El lienzo de un informe: un ucPanelBase por cada panel base, dentro de los paneles grupo que los
''' reparten en horizontal, en vertical o en pestañas (TIPO_DIVISION de cada grupo).
''' </summary>
Friend Class ucWorkspace
    Inherits UserControl

    ''' <summary>
    ''' The report whose panels this canvas shows. RecrearPaneles reads Informe.Paneles through it,
    ''' so it has to be set before that call, which is the order the constructor uses.
    ''' </summary>
    Public ReadOnly Property ucInforme As ucInforme
    ''' <summary>
    ''' Starts True; nothing in this class reads or changes it.
    ''' </summary>
    Public Property RecienCreado As Boolean = True
    ''' <summary>
    ''' Maps each base panel (ES_BASE true) to the ucPanelBase that draws it. Group panels never get
    ''' an entry. ControlDe fills it during RecrearPaneles, and each rebuild empties it first.
    ''' </summary>
    Private ReadOnly Dic As New Dictionary(Of Panel, ucPanelBase)

    Public Sub New(ByVal miInforme As ucInforme)
        _ucInforme = miInforme
        Dock = DockStyle.Fill
        RecrearPaneles()
    End Sub

    Public Function ucPanelesBase() As IEnumerable(Of ucPanelBase)
        ' Returns a copy, so a later rebuild that clears Dic leaves a list already handed out
        ' unchanged.
        Return Dic.Values.ToList
    End Function

    Public Function BuscarUcPanelBase(ByVal p As Panel) As ucPanelBase
        ' Returns Nothing for a null panel, for a group panel and for a panel that is not on the
        ' current canvas.
        If p IsNot Nothing AndAlso Dic.ContainsKey(p) Then Return Dic(p)
        Return Nothing
    End Function

    Public Function EsPanelVisible(ByVal p As Panel) As Boolean
        Dim uc = BuscarUcPanelBase(p)
        ' Also returns False when the panel has no control here, for example a group panel.
        Return uc IsNot Nothing AndAlso uc.Visible
    End Function

    ''' <summary>Vuelve a construir el lienzo desde los paneles del informe.</summary>
    Public Sub RecrearPaneles()
        SuspendLayout()
        ' Controls.Clear only detaches the old tree. The ucPanelBase controls are disposed one by
        ' one in the loop below.
        Controls.Clear()
        For Each uc In Dic.Values
            uc.Dispose()
        Next
        Dic.Clear()
        ' At the top level only children of type Panel are used, laid out as a horizontal
        ' division. In Contenedor that means one row per child, stacked top to bottom.
        Controls.Add(Contenedor(ucInforme.Informe.Paneles.Hijos.Where(Function(h) h.Tipo = TiposBase.Panel), TiposDivisionPanel.DivisionHorizontal))
        ResumeLayout()
    End Sub

    ''' <summary>
    ''' Builds one control per child through ControlDe, which recurses into groups, and then lays
    ''' them out. A tab division gives one TabPage per child. A vertical division gives one column
    ''' per child. Any other value gives one row per child.
    ''' </summary>
    Private Function Contenedor(ByVal hijos As IEnumerable(Of ClaseBase), ByVal division As TiposDivisionPanel) As Control
        Dim controles As New List(Of Control)
        For Each p As Panel In hijos
            controles.Add(ControlDe(p))
        Next
        If division = TiposDivisionPanel.DivisionPestanyas Then
            Dim tabs As New TabControl With {.Dock = DockStyle.Fill}
            For Each c In controles
                ' ControlDe sets Tag to the Panel before returning, so the tab title is that
                ' panel's Nombre.
                Dim page As New TabPage(CType(c.Tag, Panel).Nombre)
                page.Controls.Add(c)
                tabs.TabPages.Add(page)
            Next
            Return tabs
        End If
        Dim tabla As New TableLayoutPanel With {.Dock = DockStyle.Fill}
        Dim vertical = division = TiposDivisionPanel.DivisionVertical
        ' Math.Max keeps at least one row or column when a group has no children. In that case the
        ' loop below adds nothing.
        If vertical Then tabla.ColumnCount = Math.Max(1, controles.Count) Else tabla.RowCount = Math.Max(1, controles.Count)
        For i = 0 To controles.Count - 1
            If vertical Then
                ' Each child gets an equal percentage. With 4 children each column is 100 / 4 =
                ' 25%; with 3 children each is about 33.3%.
                tabla.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F / controles.Count))
                tabla.Controls.Add(controles(i), i, 0)
            Else
                tabla.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F / controles.Count))
                tabla.Controls.Add(controles(i), 0, i)
            End If
        Next
        Return tabla
    End Function

    ''' <summary>Un panel base da su ucPanelBase; un grupo, el contenedor de sus hijos.</summary>
    Private Function ControlDe(ByVal p As Panel) As Control
        Dim c As Control
        ' ES_BASE decides between a leaf and a group. A DBNull in that column makes CBool throw.
        If CBool(p.DataRow()("ES_BASE")) Then
            Dim uc As New ucPanelBase(Me, p)
            ' Dictionary.Add throws if the same Panel object appears twice in the tree.
            Dic.Add(p, uc)
            c = uc
        Else
            Dim division As TiposDivisionPanel = TiposDivisionPanel.DivisionHorizontal
            ' The text in TIPO_DIVISION is parsed as a member name or as its number.
            [Enum].TryParse(Convert.ToString(p.DataRow()("TIPO_DIVISION")), division)
            c = Contenedor(p.Hijos.Where(Function(h) h.Tipo = TiposBase.Panel), division)
        End If
        ' Both leaves and groups get Fill docking and the Panel in Tag, which Contenedor reads
        ' back when it titles tabs.
        c.Dock = DockStyle.Fill
        c.Tag = p
        Return c
    End Function

    ''' <summary>Anota en cada panel el tamaño con que se ve.</summary>
    Public Sub GuardarTamanos()
        ' Only base panels are recorded here; group panels keep whatever size they already had.
        For Each kv In Dic
            kv.Key.Size = kv.Value.Size
        Next
    End Sub
End Class
End Namespace
