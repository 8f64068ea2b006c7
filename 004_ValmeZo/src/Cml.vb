' Converters that turn component-related markup elements into XML nodes. A reference converter
' lazily obtains the converter of its component's definition, makes itself that converter's
' parent, and renders in one of two ways. Server rendering evaluates the definition's body with
' variables built from the reference's attributes and defaults. Knockout rendering emits a custom
' tag with a params attribute, followed by a script template. The style and view model converters
' yield no nodes, and the container converter concatenates its children's output in order.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

'''   CmlComponentConverter Class 
'''  
''' [16/03/2016]
<DescriptionAttribute("COMPONENT")>
Public Class CmlComponentConverter
    Inherits CmlConverter
#Region "Attributes"
    ''' <summary>
    ''' When set and evaluating to true, this makes Variables add an "id" variable after the
    ''' attribute variables.
    ''' </summary>
    Private _AutomaticId As IExpression(Of Boolean)
#End Region

#Region "Constructors"
    Public Sub New(ByVal element As ICmlElement)
        MyBase.New(element)
        ' A missing AutomaticId attribute leaves the property Nothing, so no id variable is
        ' produced.
        If element.Attributes.ContainsKey("AutomaticId") Then AutomaticId = CType(GetType(IExpression(Of Boolean)).CreateFrom(element.Attributes("AutomaticId"), Nothing), IExpression(Of Boolean))
    End Sub
#End Region

#Region "Properties"
    Public Property AutomaticId As IExpression(Of Boolean)
        Get
            Return _AutomaticId
        End Get
        Set(value As IExpression(Of Boolean))
            _AutomaticId = value
        End Set
    End Property
#End Region

    Public Overloads Overrides Function Evaluate(engine As EngineContext) As IEnumerable(Of System.Xml.Linq.XNode)
        Dim ret = New List(Of System.Xml.Linq.XElement)
        ' Variables casts ParentConverter to a reference converter, so under any other parent the
        ' result is an empty list.
        If (TypeOf Me.ParentConverter Is CmlComponentReferenceConverter) Then
            ' The lazy iterator is materialised with ToList before Items are evaluated, so
            ' AddCounter runs once per evaluation.
            Dim vars = Me.Variables(engine).ToList
            engine.StackAndExecute(vars, Sub()
                                             ret.AddRange(Evaluate(Items, engine))
                                         End Sub)
        End If
        Return ret
    End Function


    Public ReadOnly Property ComponentName As String
        Get
            Return Element.NameAttribute()
        End Get
    End Property

    Public Function Attributes() As IEnumerable(Of KeyValuePair(Of String, IExpression))
        ' Every attribute except Name is a parameter of the component, and its value is the
        ' default.
        Return Element.Attributes.EmptyIfNull.Where(Function(e) Not e.Key.EsEquivalente("Name"))
    End Function

    Friend Iterator Function Variables(engine As EngineContext) As IEnumerable(Of SqlVariable)
        Dim componente = engine.CurrentComponents.GetIfExists(Me.ComponentName)
        Dim componentReference = CType(Me.ParentConverter, CmlComponentReferenceConverter)
        Dim background As StringDictionary(Of IExpression) = componentReference.Element.Attributes
        For Each att In Attributes()
            Dim exp As IExpression
            ' A value given on the referencing element overrides the definition's default. For
            ' example, definition Title="A" and reference Title="B" bind Title to B.
            If background.ContainsKey(att.Key) Then
                exp = background(att.Key)
            Else
                exp = att.Value
            End If
            ' Simplify is applied to overrides and defaults alike, against the current engine.
            exp = exp.Simplify(engine)
            Yield New SqlVariable(att.Key, exp)
        Next
        If Me.AutomaticId IsNot Nothing Then
            If Me.AutomaticId.Evaluate(engine) Then
                Dim request = engine.CurrentRequest
                ' The counter is per component name within the current request. It is appended to
                ' the id so that repeated instances on a page get distinct ids.
                Dim counter = request.AddCounter(Me.ComponentName)
                Dim counters = request.DicCxmlCounter
                ' For example, "My Grid" becomes "mygrid". Outside HTTP with counter 2, the id is
                ' "mygrid2".
                Dim defaultId As String = Me.ComponentName.Replace(" ", String.Empty).ToLower
                If engine.CurrentRequest.IsHttpRequest Then
                    Dim queryString As String = $"{request.Path}?{request.QueryString}"
                    ' For HTTP requests, the hash of path?query is inserted between the name and
                    ' the counter.
                    defaultId &= queryString.GetHashCode()
                End If
                Dim id As IExpression = (defaultId & counter).ToExpression()
                Yield New SqlVariable("id", id)
            End If
        End If
    End Function

End Class

'''   CmlComponentReferenceConverter Class 
'''  
''' [16/03/2016]
Public Class CmlComponentReferenceConverter
    Inherits CmlConverter

    ''' <summary>
    ''' The component definition whose ComponentType selects the rendering mode.
    ''' </summary>
    Private ReadOnly Component As CmlComponent
    ''' <summary>
    ''' Cached converter for the definition, created on first use by ComponentConverter.
    ''' </summary>
    Private _ComponentConverter As CmlComponentConverter

#Region "Constructors"
    Public Sub New(element As ICmlElement, component As CmlComponent)
        MyBase.New(element)
        Me.Component = component
    End Sub
#End Region

    Public Overrides Function Evaluate(engine As EngineContext) As IEnumerable(Of System.Xml.Linq.XNode)
        If Me.Component.ComponentType = ComponentType.Knockout Then
            Return EvaluateKnockout(engine)
        Else
            Return EvaluateServer(engine)
        End If
    End Function

    Public Function EvaluateServer(engine As EngineContext) As IEnumerable(Of System.Xml.Linq.XNode)
        Dim componente = ComponentConverter(engine)
        componente.ParentConverter = Me
        Dim nodes As List(Of XNode) = componente.Evaluate(engine).ToList()
        ' Attributes of the reference that the definition does not declare are passed through to
        ' the rendered output.
        Dim atts = Element.AttributesNotIn(componente.Element) 'Atributos del Component no redefinidos
        Dim isTargetName = "IsTargetForAttributes"
        Dim targets = nodes.OfType(Of XElement).ToList
        ' Any output element, or descendant, marked IsTargetForAttributes receives the
        ' pass-through attributes. If none is marked, the top-level output elements receive them.
        Dim roots = targets.SelectMany(Function(e) e.MeAndDescendants).Where(Function(e) e.HasAttribute(isTargetName)).ToList
        If roots.IsEmpty Then
            roots.AddRange(targets)
        End If
        For Each node In roots
            ' The marker is internal and is stripped from every target before output.
            node.RemoveAttributeIfExists(isTargetName)

            For Each att In atts
                ' Attributes already present on the rendered node take precedence over
                ' passed-through ones.
                If Not node.HasAttribute(att.Key) Then
                    AddAttribute(node, att.Key, att.Value, engine)
                End If
            Next
        Next
        Return nodes
    End Function

    Private Function ComponentConverter(engine As Object) As CmlComponentConverter
        If _ComponentConverter Is Nothing Then
            ' The cast requires the definition element's converter to be a CmlComponentConverter.
            ' Setting the parent here lets Variables work even before EvaluateServer runs.
            _ComponentConverter = CType(Component.Element.GetCmlConverter(CType(engine, EngineContext)), CmlComponentConverter)
            _ComponentConverter.ParentConverter = Me
        End If
        Return _ComponentConverter
    End Function

    Friend Function Variables(engine As EngineContext) As IEnumerable(Of ISqlVariable)
        Return ComponentConverter(engine).Variables(engine)
    End Function

    Public Iterator Function EvaluateKnockout(engine As EngineContext) As IEnumerable(Of System.Xml.Linq.XNode)
        Dim tag = New XElement(Me.Component.Name)
        tag.NotEmptyTag()
        Dim paramsName = "params"
        ' This includes params itself, which is handled separately below.
        Dim atts = Element.Attributes.Select(Function(att) att).ToList
        Dim values = New StringDictionary(Of Object)
        Dim parameters = New List(Of String)
        For Each att In atts
            Dim value = att.Value.Evaluate(engine)
            ' Explicit params values are kept verbatim. All other attributes are evaluated and
            ' collected for JSON.
            If att.Key.EsEquivalente(paramsName) Then
                parameters.Add(CStr(value))
            Else
                values.Add(att.Key, value)
            End If
        Next
        ' The collected values become one-line JSON without braces. That JSON is added last, so
        ' explicit params entries come first in the comma-joined attribute.
        Dim json As String = values.ToJson.EnUnaLinea.RemoveCurlyBrackets
        parameters.Add(json)
        tag.AddAttribute(paramsName, parameters.JoinComma)
        Yield tag
        ' An empty text/html script is tagged with the component name and emitted after the custom
        ' tag.
        Dim script = <script type="text/html"></script>
        script.AddAttribute(InternalAttributeNames.ComponentName, Me.Component.Name)
        Yield script
    End Function

End Class

'''<summary>
'''  CmlComponentStyleConverter Class 
'''</summary>
'''<remarks></remarks>
''' [31/05/2012]
<DescriptionAttribute("COMPONENT STYLE")>
Public Class CmlComponentStyleConverter
    Inherits CmlConverter
#Region "Attributes"
    Private _Text As IExpression(Of String)
#End Region

#Region "Constructors"
    Public Sub New(ByVal element As ICmlElement)
        MyBase.New(element)
        ' Text is parsed and exposed, but Evaluate ignores it.
        If Me.Element.Attributes.ContainsKey("Text") Then _Text = CType(GetType(IExpression(Of String)).CreateFrom(Me.Element.Attributes("Text"), Nothing), IExpression(Of String))
    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property Text As IExpression(Of String)
        Get
            Return _Text
        End Get
    End Property
#End Region
    Public Overloads Overrides Function Evaluate(engine As EngineContext) As IEnumerable(Of System.Xml.Linq.XNode)
        Return {}
    End Function
End Class

'''<summary>
'''  CmlComponentViewModelConverter Class 
'''</summary>
'''<remarks></remarks>
''' [16/03/2016]
<DescriptionAttribute("COMPONENT VIEW MODEL")>
Public Class CmlComponentViewModelConverter
    Inherits CmlConverter
#Region "Attributes"
    Private _Text As IExpression(Of String)
#End Region

#Region "Constructors"
    Public Sub New(ByVal element As ICmlElement)
        MyBase.New(element)
        If Me.Element.Attributes.ContainsKey("Text") Then _Text = CType(GetType(IExpression(Of String)).CreateFrom(Me.Element.Attributes("Text"), Nothing), IExpression(Of String))
    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property Text As IExpression(Of String)
        Get
            Return _Text
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The empty iterator body yields no nodes.
    ''' </summary>
    Public Iterator Overrides Function Evaluate(engine As EngineContext) As IEnumerable(Of System.Xml.Linq.XNode)
    End Function

End Class

'''<summary>
'''  CmlContainerConverter Class 
'''</summary>
''' <remarks></remarks>
''' [31/05/2012]
<DescriptionAttribute("CONTAINER")>
Public Class CmlContainerConverter
    Inherits CmlConverter
    Public Sub New(element As ICmlElement)
        MyBase.New(element)
    End Sub
    Public Overloads Overrides Iterator Function Evaluate(engine As EngineContext) As IEnumerable(Of System.Xml.Linq.XNode)
        ' The element must implement IContainer. Each child's converter is evaluated in order, and
        ' its nodes are streamed through.
        For Each child In CType(Element, IContainer(Of ICmlElement)).Items
            For Each item In child.GetCmlConverter(engine).Evaluate(engine)
                Yield item
            Next
        Next

    End Function
End Class
