' Builds a diagram node for one table of a SQL join diagram and draws links from it to the tables
' it joins. Every node uses one data template, loaded once from a XAML resource dictionary. The
' constructor sets the size, text style, fill color (root or child) and icons. CargarHijos walks
' the diagram's paths and creates each child through ConstructorHijos, or links to a node that
' already shows the same table. The link's color, thickness and dash pattern follow the join's
' type and verification state. They are applied again each time the join raises
' RelacionVerificada. Dragging a node sends its text and its table.
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Media
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql
Imports DorsaVel.DXFunctions
Imports MindFusion.Diagramming.Wpf

''' <summary>
''' Utilizado para clases que heredan de TemplatedNode
''' </summary>
Public Class DiagramNodeBase
    Inherits TemplatedNode
    Implements IMindFusionDiagramNode

    ''' <summary>
    ''' Loaded by the shared constructor before any instance exists, and assigned to each node's
    ''' Template at the start of New.
    ''' </summary>
    Private Shared ReadOnly DiagramNodeTemplate As DataTemplate

    ''' <summary>
    ''' Registered with DiagramNodeBase as owner; the Image property below only wraps GetValue and
    ''' SetValue, so a value set through either is seen by bindings.
    ''' </summary>
    Public Shared ReadOnly ImageProperty As System.Windows.DependencyProperty = DependencyProperty.Register("Image", GetType(System.Windows.Media.ImageSource), GetType(DiagramNodeBase))
    Public Property Image As System.Windows.Media.ImageSource
        Set(value As System.Windows.Media.ImageSource)
            SetValue(ImageProperty, value)
        End Set
        Get
            Return GetValue(ImageProperty)
        End Get
    End Property

    ''' <summary>
    ''' Lista de Imágenes asociadas al nodo
    ''' </summary>
    Private _ImageCollection As ObjectModel.ObservableCollection(Of ImageInformation) = New ObjectModel.ObservableCollection(Of ImageInformation)
    ''' <summary>
    ''' Being an ObservableCollection, anything bound to it sees the clear and re-add done by
    ''' RefreshImageCollection.
    ''' </summary>
    Public ReadOnly Property ImageCollection As ObjectModel.ObservableCollection(Of ImageInformation)
        Get
            Return _ImageCollection
        End Get
    End Property

    ''' <summary>
    ''' Shared by every node: RootBrush fills a node whose join is Nothing, ChildBrush any other
    ''' node, RepeatedChildBrush a second node for a table already shown;
    ''' NotVerificableRelationBrush colors links whose join has AvoidVerification set.
    ''' </summary>
    Protected Shared ReadOnly RootBrush As New System.Windows.Media.SolidColorBrush(Color.FromRgb(255, 100, 74))
    Protected Shared ReadOnly ChildBrush As New System.Windows.Media.SolidColorBrush(Color.FromRgb(172, 205, 255))
    Protected Shared ReadOnly NotVerificableRelationBrush As New System.Windows.Media.SolidColorBrush(Color.FromRgb(0, 138, 239))
    Protected Shared ReadOnly RepeatedChildBrush As System.Windows.Media.SolidColorBrush = Brushes.LightGray

    Shared Sub New()
        ' The dictionary entry is looked up by the DiagramNodeBase type as key; an entry of
        ' another type makes DirectCast throw the first time the class is used.
        DiagramNodeTemplate = DirectCast((New ResourceDictionary With {.Source = New Uri("pack://application:,,,/DorsaVel;component/Themes/DiagramNodeTemplate.xaml", UriKind.Absolute)}).Item(GetType(DiagramNodeBase)), DataTemplate)
    End Sub

    Protected ReadOnly Diagram As Diagram
    Protected ReadOnly DragDropHelper As DragDropHelper
    ''' <summary>
    ''' El constructor de los nodos hijos
    ''' </summary>
    Protected ConstructorHijos As Func(Of IDiagram, DiagramNodeBase)

    ''' <summary>
    ''' Read through a lambda by DragDropHelper at drag time, so changing it after construction
    ''' takes effect; it starts False.
    ''' </summary>
    Protected AllowDrag As Boolean
    ''' <summary>
    ''' Unlike Image, this and the text style properties below are plain fields that raise no change
    ''' notification; their defaults are set in New.
    ''' </summary>
    Private _IconsBackground As System.Windows.Media.Brush
    Public Property IconsBackground As System.Windows.Media.Brush
        Set(value As System.Windows.Media.Brush)
            _IconsBackground = value
        End Set
        Get
            Return _IconsBackground
        End Get
    End Property

    Private _TextVAlign As System.Windows.VerticalAlignment
    Public Property TextVAlign As System.Windows.VerticalAlignment
        Set(value As System.Windows.VerticalAlignment)
            _TextVAlign = value
        End Set
        Get
            Return _TextVAlign
        End Get
    End Property

    Private _TextFontSize As Double
    Public Property TextFontSize As Double
        Set(value As Double)
            _TextFontSize = value
        End Set
        Get
            Return _TextFontSize
        End Get
    End Property

    Private _TextFontWeight As System.Windows.FontWeight
    Public Property TextFontWeight As System.Windows.FontWeight
        Set(value As System.Windows.FontWeight)
            _TextFontWeight = value
        End Set
        Get
            Return _TextFontWeight
        End Get
    End Property


    ''' <summary>
    ''' Sólo busca la tabla si se llama para el nodo raíz (para los hijos se usará el campo <see cref="Table"/>
    ''' Utilizar para el nodo Raíz
    ''' </summary>
    Public ReadOnly Property RootTable As ITable
        Get
            ' Casts every node to DiagramNodeBase and picks the one with no incoming links.
            ' SingleOrDefault throws if two or more nodes have none, and the result is Nothing
            ' when there is none.
            Return Diagram.Nodes.Select(Function(node) DirectCast(node, DiagramNodeBase)).Where(Function(node) node.IncomingLinks.Count = 0).SingleOrDefault?.Table
        End Get
    End Property

    ''' <summary>
    ''' Se encarga de conservar las caraterísticas físicas del join (ubicación, color, tamaño...)
    ''' En caso de trabajar con <see cref="IJoin"/> de Jet que eran <see cref="ValmeZoJoin"/> les crea la clase con los atributos de ValmeZo del mismo
    ''' </summary>
    Private _ValmeZoJoin As JoinBase
    ''' <summary>
    ''' Se encarga de conservar las caraterísticas físicas del join (ubicación, color, tamaño...)
    ''' </summary>
    Public ReadOnly Property ValmeZoJoin As JoinBase
        Get
            ' The converted join is cached so that every later call returns the same JoinBase
            ' instance.
            If _ValmeZoJoin IsNot Nothing Then Return _ValmeZoJoin
            ' A join that is not a JoinBase is cloned once by ToValmeZoJoin; a Nothing join (the
            ' root) falls through and returns Nothing.
            If SqlDiagram.Join IsNot Nothing AndAlso Not TypeOf SqlDiagram.Join Is JoinBase Then
                _ValmeZoJoin = ToValmeZoJoin(SqlDiagram.Join)
                Return _ValmeZoJoin
            End If
            Return SqlDiagram.Join
        End Get
    End Property

    Public ReadOnly SqlDiagram As IDiagram

    Public ReadOnly Property Table As ITable
        Get
            ' Delegates to SqlDiagram on each read. New and RefreshImageCollection use it without
            ' a null check, so the table must be present.
            Return SqlDiagram.Table
        End Get
    End Property

    Public Sub New(ByVal sqlDiagram As IDiagram, ByVal diagram As Diagram)
        Me.Template = DiagramNodeTemplate
        Me.SqlDiagram = sqlDiagram
        Me.Diagram = diagram
        ' The lambda closes over Me, so the helper always sees the current AllowDrag.
        Me.DragDropHelper = New DragDropHelper(Me, Function() AllowDrag)

        ' Captures the diagram argument, so children are added to the same MindFusion diagram as
        ' this node.
        Me.ConstructorHijos = Function(child) New DiagramNodeBase(child, diagram)

        Me.Bounds = New Rect(0, 0, 129, 87)
        Me.TextAlignment = System.Windows.TextAlignment.Center
        Me.TextVAlign = System.Windows.VerticalAlignment.Center
        Me.TextFontWeight = FontWeights.DemiBold
        Me.TextFontSize = 14
        Me.TextBrush = Brushes.Black
        Me.IconsBackground = New System.Windows.Media.SolidColorBrush(Color.FromRgb(55, 116, 195))

        ' A node is treated as the root exactly when its SqlDiagram has no join.
        If (SqlDiagram.Join Is Nothing) Then
            Me.Brush = RootBrush
        Else
            Me.Brush = ChildBrush
        End If

        Me.Text = SqlDiagram.Table.NombreEfectivo
        ' Expandable only when the diagram has at least one path, i.e. children that CargarHijos
        ' could load.
        Me.Expandable = SqlDiagram.Paths.Count > 0

        RefreshImageCollection()
    End Sub


    ''' <summary>
    ''' Rebuilds the icon list from scratch. TryCast yields Nothing for a table that is not
    ''' ICommonTable, and If treats the resulting Nothing Boolean as False, so no materialize icon
    ''' is added. The where-clause icon carries the clause's SQL text as its description.
    ''' </summary>
    Protected Sub RefreshImageCollection()
        ImageCollection.Clear()
        If TryCast(Table, ICommonTable)?.Materialize Then
            ImageCollection.Add(New ImageInformation(Recursos.BitmapImage("/Resources/img/16x16/tables.png"), Common.Language.Literals.TheTableIsMaterializing))
        End If
        If Table.WhereClause IsNot Nothing Then
            ImageCollection.Add(New ImageInformation(Recursos.BitmapImage("/Resources/img/16x16/funnel.png"), Table.WhereClause.SydadexSql))
        End If
    End Sub

    ''' <summary>
    ''' Carga los hijos definidos en <see cref="IDiagram.Paths"/>
    ''' </summary>
    Public Overridable Sub CargarHijos() Implements IMindFusionDiagramNode.CargarHijos
        For Each subDiagram In SqlDiagram.Paths
            ' The join is compared by reference. A join that already has a node, or that this node
            ' already linked to an existing node, is skipped, so loading children again adds no
            ' duplicate node or link.
            If Not Diagram.Nodes.Any(Function(n) DirectCast(n, DiagramNodeBase).SqlDiagram.Join Is subDiagram.Join) AndAlso
               Not _LinkedJoins.Any(Function(j) j Is subDiagram.Join) Then
                ' Looks for a node that already shows the same table instance; the join check
                ' above has already ruled out the same join.
                Dim newNode = DirectCast(Diagram.Nodes.FirstOrDefault(Function(n) DirectCast(n, DiagramNodeBase).Table Is subDiagram.Table), DiagramNodeBase)
                Dim linkJoin As JoinBase = Nothing
                If newNode Is Nothing Then
                    newNode = NewSubNode(subDiagram)
                Else
                    ' When repeats are allowed, the table gets a second node painted gray.
                    ' Otherwise no node is created: the link goes to the existing node, using a
                    ' fresh JoinBase copy of this join, and the join is recorded so a reload skips
                    ' it. For example, paths J1 and J2 both lead to table T with AvoidRepeatTables
                    ' set: J1 creates T's node, and J2 only adds a second link to it.
                    If Not Diagram.AvoidRepeatTables Then
                        newNode = NewSubNode(subDiagram)
                        newNode.Brush = RepeatedChildBrush
                    Else
                        linkJoin = ToValmeZoJoin(subDiagram.Join)
                        _LinkedJoins.Add(subDiagram.Join)
                    End If
                End If
                ' For a newly created node, the link uses that node's cached ValmeZoJoin, so the
                ' node and its link share one JoinBase.
                If linkJoin Is Nothing Then linkJoin = newNode.ValmeZoJoin

                Dim link = CrearEnlaceCon(newNode, linkJoin)
                ' Must follow CrearEnlaceCon: it restyles the link from the verification state and
                ' attaches the handler and context menu.
                CustomizarLink(link, linkJoin)
            End If
        Next
    End Sub

    Private Function NewSubNode(ByVal subDiagram As IDiagram) As DiagramNodeBase
        Dim subNode As DiagramNodeBase = ConstructorHijos.Invoke(subDiagram)
        ' Added to the diagram at once, so later iterations of the CargarHijos loop find this node
        ' in Diagram.Nodes.
        Diagram.AddNodo(subNode)
        Return subNode
    End Function

    ''' <summary>
    ''' Joins of this node that were drawn as links to existing nodes; they have no node of their
    ''' own, so the node check in CargarHijos would not catch them.
    ''' </summary>
    Private ReadOnly _LinkedJoins As New List(Of IJoin)

    Private Shared Function ToValmeZoJoin(ByVal join As IJoin) As JoinBase
        ' Nothing and existing JoinBase values pass through unchanged.
        If join Is Nothing OrElse TypeOf join Is JoinBase Then Return DirectCast(join, JoinBase)
        ' Every call makes a new clone, and the Catalog is copied onto it.
        Dim clone As JoinBase = join.SydadexClone
        clone.Catalog = join.Catalog
        Return clone
    End Function

    Protected Overridable Function LinkCommands(ByVal link As DiagramLink, ByVal join As JoinBase) As IEnumerable(Of Comando)
        ' Array order sets the order of the link's context menu items; derived classes can
        ' override to change the list.
        Return {join.NewShowVerificationErrorsCommand, join.NewVerifyCommand, join.NewShowVerificationSqlCommand()}
    End Function

    ''' <summary>
    ''' Llamar desde el método <see cref="CargarHijos"/><br/>
    ''' Crea el menu contextual con los accesos a <see cref="Comando"/> de verificación de relaciones sobre el <see cref="ExtensionesDeDiagramLink.Join"/>
    ''' </summary>
    Protected Overridable Sub CustomizarLink(ByVal link As DiagramLink, ByVal rel As JoinBase)
        ActualizarLink(link, rel)
        ' The handler restyles this link each time the join is verified. It holds the link and the
        ' join and is never detached, so each call of CustomizarLink on the same join adds one
        ' more handler.
        AddHandler rel.RelacionVerificada, Sub()
                                               ActualizarLink(link, rel)
                                           End Sub
        DevExpress.Xpf.Bars.BarManager.SetDXContextMenu(link, DXFunctions.CrearPopUpMenu(LinkCommands(link, rel).CreateBarItems(True)))
    End Sub

    ''' <summary>
    ''' Order matters: the foreign-key thickness is set first, then the first matching color rule
    ''' wins. That is lime green if integrity is verified by the FK, blue if verification is
    ''' skipped, red or green after a verification, and default colors otherwise.
    ''' </summary>
    Protected Shared Sub ActualizarLink(ByVal link As DiagramLink, ByVal rel As JoinBase)
        If rel.IsUsingForeignKey Then
            link.StrokeThickness = 5
            link.HeadShapeSize = 25
            If link.StrokeDashStyle IsNot Nothing AndAlso link.StrokeDashStyle.Dashes.Count > 0 Then
                ' Swaps an existing dash pattern for a shorter one on foreign-key links.
                link.StrokeDashStyle = New System.Windows.Media.DashStyle({2.0, 0.0, 0.0, 2.0}, 0)
            End If
        End If

        If rel.IsReferencialIntegrityVerifiedByFK Then
            link.SetBrush(Brushes.LimeGreen)
            Exit Sub
        End If

        If rel.AvoidVerification Then
            link.SetBrush(NotVerificableRelationBrush)
            Exit Sub
        End If

        If rel.EstaVerificado Then
            If rel.TieneError Then
                'Se ha verificado y no es correcta
                link.SetBrush(Brushes.Red)
            Else
                If rel.IsUsingForeignKey Then
                    link.SetBrush(Brushes.ForestGreen)
                Else
                    'Se ha verificado y es correcta
                    link.SetBrush(Brushes.LimeGreen)
                End If
            End If
            Exit Sub
        Else
            SetDefaultLinkColors(link, rel)
            ' SetDefaultLinkColors may have just set the long dash of a left or right join, so the
            ' short foreign-key dash is applied again. A Left join using an FK that is not yet
            ' verified ends black, thickness 5, head size 25, dash {2,0,0,2}.
            If rel.IsUsingForeignKey AndAlso link.StrokeDashStyle IsNot Nothing AndAlso link.StrokeDashStyle.Dashes.Count > 0 Then
                link.StrokeDashStyle = New System.Windows.Media.DashStyle({2.0, 0.0, 0.0, 2.0}, 0)
            End If
        End If
    End Sub

    Private Function CrearEnlaceCon(ByVal subNodo As IMindFusionDiagramNode, ByVal rel As IJoin) As DiagramLink
        Dim link = Diagram.Factory.CreateDiagramLink(Me, subNodo)
        ' The link's Tag keeps the join it represents.
        link.Tag = rel

        link.Dynamic = True
        link.RetainForm = True

        link.HeadShape = ArrowHeads.Triangle

        ' Gives a new link its base look; ActualizarLink then overrides it according to the
        ' verification state.
        SetDefaultLinkColors(link, rel)
        Return link
    End Function

    Private Shared Sub SetDefaultLinkColors(ByVal link As DiagramLink, ByVal rel As JoinBase)
        'En principio es de color negro
        link.Brush = Brushes.Black
        ' The join subtype is checked before the join type, so a transitive or reflexive join
        ' never gets the outer-join dash.
        If rel.JoinSubtype = JoinSubType.Transitive Then
            link.SetBrush(New SolidColorBrush(Color.FromRgb(245, 236, 0)))
        ElseIf rel.JoinSubtype = JoinSubType.Reflexive Then
            link.SetBrush(Brushes.Red)
            ' A reflexive link moves its triangle from the head to the base.
            link.HeadShape = Nothing
            link.BaseShape = ArrowHeads.Triangle
        ElseIf rel.JoinType = Sydadex.Sql.JoinType.Left Or rel.JoinType = Sydadex.Sql.JoinType.Right Then
            link.StrokeDashStyle = New System.Windows.Media.DashStyle({5.0, 0.0, 0.0, 5.0}, 0)
        ElseIf rel.JoinType = Sydadex.Sql.JoinType.SelfReferenced Then
            link.SetBrush(Brushes.Transparent)
        End If
    End Sub

    Public Overridable Sub OnNodoPreviewMouseMove(ByVal e As MouseEventArgs)
        ' The drag carries the node text as plain text and the table under the ITable type key.
        If Me.DragDropHelper.CanDoDragDrop(e) Then
            Me.DragDropHelper.DoDragDrop(DataFormats.Text, Me.Text, GetType(ITable), Me.Table)
        End If
    End Sub
End Class
