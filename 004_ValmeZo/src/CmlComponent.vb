' Wraps a markup element as a component and turns it into the pieces needed to register a Knockout
' component: an HTML template, view-model JavaScript, CSS, generated variable names and the
' registration call. The element's Name, ComponentType and File attributes are read once in the
' constructor. When File is present, an XmlComponent built from that file supplies the resources
' and takes precedence over the element's children. Otherwise the children are evaluated against
' the caller's EngineContext. CmlComponentGroup nests components and further groups, and
' AllComponents flattens them.
Imports Sydadex.Sql

<SDL("COMPONENT")>
Public Class CmlComponent
    Implements ICmlComponent

    Public Const DefaultMarkdownTemplateName As String = "DefaultMarkdownTemplate"
    Public Property Name As String Implements ICmlComponent.Name
    Public Property ComponentType As ComponentType = ComponentType.Server
    Public Property File As String
    Private ReadOnly XmlComponent As XmlComponent


    Sub New()
    End Sub

    ''' <summary>
    ''' Each attribute is optional, so missing ones leave the defaults: Name Nothing, ComponentType
    ''' Server, no XmlComponent. The parameterless constructor leaves Element unset, so members that
    ''' read Element need this constructor.
    ''' </summary>
    Sub New(component As ICmlElement)
        Me.Element = component


        If Me.Element.HasAttribute("Name") Then
            Me.Name = Element.Attributes("Name").ConstantValue
        End If

        If Me.Element.HasAttribute("ComponentType") Then
            ' The attribute's constant value is converted to text and mapped onto the
            ' ComponentType enum.
            Me.ComponentType = Element.Attributes("ComponentType").ConstantValue.ToString.ToEnum(Of ComponentType)
        End If

        If Element.HasAttribute("File") Then
            Me.File = Element.GetAttribute("File").ConstantValue.ToString
            ' From here on, HasViewModel, GetResourceJS, GetResourceCSS and GetResourceTemplate
            ' answer from this object instead of the element's children.
            Me.XmlComponent = New XmlComponent(Me.File)
        End If

    End Sub

    Friend ReadOnly Element As ICmlElement

    ''' <summary>
    ''' Shared catalogue built once from the private factories below. Each factory returns a
    ''' component whose element carries a "Name" attribute and a single empty "component content"
    ''' child.
    ''' </summary>
    Public Shared ReadOnly ETLComponents As CmlComponentGroup = New CmlComponentGroup With
                    {
                    .Name = "ETL components", .Items = {TableComponent, TableColumnComponent, IfComponent, ForEachComponent, ActionComponent}
                    }


    ''' <summary>
    ''' Creates the common skeleton: one "component content" child with its own empty attribute
    ''' dictionary, and an empty attribute dictionary on the root for the factories to fill.
    ''' </summary>
    Private Shared Function NewCmlComponentBaseElement() As CmlElement
        Dim base As New CmlElement
        base.AddItem(New CmlElement With {.Name = "component content", .Attributes = New StringDictionary(Of IExpression)})
        base.Attributes = New StringDictionary(Of IExpression)
        Return base
    End Function


    Private Shared Function IfComponent() As CmlComponent
        Dim base = NewCmlComponentBaseElement()
        base.Attributes.Add("Name", Sydadex.Sql.ExtensionesDeObject.SydadexSerialize("IF").ToExpression)
        ' The condition starts as a serialized empty string, so the caller must fill it in.
        base.Attributes.Add("Condition", Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(String.Empty).ToExpression)
        Return New CmlComponent(base)
    End Function

    Private Shared Function ForEachComponent() As CmlComponent
        Dim base = NewCmlComponentBaseElement()
        base.Attributes.Add("Name", Sydadex.Sql.ExtensionesDeObject.SydadexSerialize("FOR EACH").ToExpression)
        base.Attributes.Add("Data", Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(String.Empty).ToExpression)
        Return New CmlComponent(base)

    End Function

    Private Shared Function TableComponent() As CmlComponent
        Dim base = NewCmlComponentBaseElement()
        base.Attributes.Add("Name", Sydadex.Sql.ExtensionesDeObject.SydadexSerialize("TABLE").ToExpression)
        base.Attributes.Add("Data", Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(String.Empty).ToExpression)
        Return New CmlComponent(base)
    End Function

    Private Shared Function TableColumnComponent() As CmlComponent
        ' Unlike the other factories, this one starts from the table-column element, adds the
        ' content child itself, and adds no Data attribute.
        Dim base = CmlElement.NewTableColumn
        base.AddItem(New CmlElement With {.Name = "component content", .Attributes = New StringDictionary(Of IExpression)})
        base.Attributes.Add("Name", Sydadex.Sql.ExtensionesDeObject.SydadexSerialize("TABLE COLUMN").ToExpression)
        Return New CmlComponent(base)
    End Function

    Private Shared Function ActionComponent() As CmlComponent
        Dim base = NewCmlComponentBaseElement()
        base.Attributes.Add("Name", Sydadex.Sql.ExtensionesDeObject.SydadexSerialize("ACTION").ToExpression)
        base.Attributes.Add("CallBack", Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(String.Empty).ToExpression)
        Return New CmlComponent(base)
    End Function

    Public ReadOnly Property Items As IEnumerable(Of ICmlElement)
        Get
            Return Element.Items.EmptyIfNull
        End Get
    End Property

    Private Function AllComponentContents() As IEnumerable(Of ICmlElement)
        ' Searches all descendants, not only direct children, for elements marked "component
        ' content".
        Return Me.Element.AllItems.Where(Function(i) i.Is("component content"))
    End Function

    Public ReadOnly Property IsTerminal As Boolean
        Get
            ' A nonzero count converts to True. A component with no content slots counts as
            ' terminal. Otherwise every slot must have a non-empty name, so two slots with one
            ' unnamed give False.
            If Me.AllComponentContents.Count Then
                Return Me.AllComponentContents.All(Function(component) component.NameAttribute.NotIsNullOrEmpty)
            Else
                Return True
            End If

        End Get
    End Property

    Public ReadOnly Property NamedContents As IEnumerable(Of String)
        Get
            ' Returns the names of the content slots that have one, in the order
            ' AllComponentContents returns them. Unnamed slots are skipped.
            Return Me.AllComponentContents.Where(Function(e) e.NameAttribute.NotIsNullOrEmpty).Select(Function(e) e.NameAttribute)
        End Get
    End Property

    Public Function Attributes() As StringDictionary(Of IExpression)
        ' Builds a new dictionary, so keys added by the caller do not reach the element's own
        ' attribute dictionary.
        Dim toRet = New StringDictionary(Of IExpression)
        For Each attr In Element.Attributes
            toRet.Add(attr.Key, attr.Value)
        Next
        Return toRet
    End Function

    Public ReadOnly Property HasViewModel As Boolean
        Get
            ' Only Knockout components have a view model.
            If Me.ComponentType <> ComponentType.Knockout Then
                Return False
            End If

            If XmlComponent IsNot Nothing Then
                Return XmlComponent.ViewModelJS IsNot Nothing
            End If


            ' A child counts as the view model when it matches the description of
            ' CmlComponentViewModelConverter. SingleOrDefault throws if more than one child
            ' matches.
            Return Me.Items.Where(Function(i) i.Is(GetType(CmlComponentViewModelConverter).GetDescription)).SingleOrDefault IsNot Nothing
        End Get
    End Property


    Public Function GetResourceJS(engine As EngineContext) As String
        If Me.ComponentType <> ComponentType.Knockout Then
            Return Nothing
        End If

        If XmlComponent IsNot Nothing Then
            Return XmlComponent.ViewModelJS
        End If


        Dim model = Me.Items.Where(Function(i) i.Is(GetType(CmlComponentViewModelConverter).GetDescription)).SingleOrDefault
        ' The script is the child's Text attribute, evaluated with the engine. A missing child or
        ' attribute gives Nothing.
        Dim toRet = If(model Is Nothing, Nothing, model.GetAttribute(CommonAttributeNames.Text))
        Return If(toRet Is Nothing, Nothing, toRet.Evaluate(engine))
    End Function

    Public Function GetResourceTemplate(engine As EngineContext) As XElement
        ' Unlike the JS and CSS getters, this one has no Knockout check.
        If XmlComponent IsNot Nothing Then
            Return XmlComponent.TemplateHTML
        End If

        ' Every child except the view-model and style children counts as markup. Each one is
        ' evaluated in order into a single <template> root.
        Dim visualChildren = Me.Items.Where(Function(i) Not i.Is({GetType(CmlComponentViewModelConverter).GetDescription,
                                                                  GetType(CmlComponentStyleConverter).GetDescription})).ToList

        Dim template As New XElement("template")
        For Each child In visualChildren
            template.Add(child.EvaluateNode(engine))
        Next
        Return template
    End Function

    Public Function GetResourceCSS(engine As EngineContext) As String
        If Me.ComponentType <> ComponentType.Knockout Then
            Return Nothing
        End If

        If XmlComponent IsNot Nothing Then
            Return XmlComponent.StyleCSS
        End If


        ' Uses the same lookup as GetResourceJS, but matches the description of
        ' CmlComponentStyleConverter.
        Dim model = Me.Items.Where(Function(i) i.Is(GetType(CmlComponentStyleConverter).GetDescription)).SingleOrDefault
        Dim toRet = If(model Is Nothing, Nothing, model.GetAttribute(CommonAttributeNames.Text))
        Return If(toRet Is Nothing, Nothing, toRet.Evaluate(engine))
    End Function

    Public ReadOnly Property TemplateVariableName As String
        Get
            ' Name with a "_Template" suffix, passed through ToValidJavascriptName. A Name such as
            ' "grid" starts as "grid_Template" before that conversion.
            Return String.Format("{0}_Template", Name).ToValidJavascriptName
        End Get
    End Property

    Public ReadOnly Property ViewModelVariableName As String
        Get
            Return String.Format("{0}_ViewModel", Name).ToValidJavascriptName
        End Get
    End Property

    Public ReadOnly Property RegistrationCode As String
        Get
            Dim templateCode As String = "template: " & TemplateVariableName
            Dim viewModelCode As String = "viewModel: " & ViewModelVariableName
            Dim asLitObjArg As New List(Of String) From {templateCode}
            If HasViewModel Then
                asLitObjArg.Add(viewModelCode)
            End If
            ' The template entry is always present, and the viewModel entry appears only when
            ' HasViewModel is true. The raw Name is the registered tag, while the variable names
            ' are the JavaScript-safe forms.
            Return String.Format("ko.components.register('{0}',{1});", Name, asLitObjArg.JoinComma.AddCurlyBrackets)
        End Get
    End Property

    Public ReadOnly Property ComponentCssId As String
        Get
            ' The MD5 text of Name is cut to its first 8 characters and lowercased, then prefixed
            ' with "data-". The same name always yields the same id.
            Return "data-" & Me.Name.MD5.Left(8).ToLower
        End Get
    End Property

End Class

<SDL("COMPONENTS")>
Public Class CmlComponentGroup
    Implements ICmlComponent

    Public Property References As IEnumerable(Of ComponentsLocation)
    Public Property Name As String Implements ICmlComponent.Name

    <Content>
    Public Property Items As IEnumerable(Of ICmlComponent)

    Public ReadOnly Property ItemsOrdered As IEnumerable(Of ICmlComponent)
        Get
            ' Booleans sort False before True, so descending order lists components before groups.
            ' Each set is then ordered by name.
            Return Items.OrderByDescending(Function(cml) TypeOf cml Is CmlComponent).ThenBy(Function(cml) cml.Name)
        End Get
    End Property

    Sub New()
    End Sub

    ''' <summary>
    ''' Walks the items depth-first and yields components in item order. Any item that is not a
    ''' CmlComponent is treated as a group and expanded recursively. A Nothing item list yields
    ''' nothing.
    ''' </summary>
    Public Iterator Function AllComponents() As IEnumerable(Of CmlComponent)
        For Each cmlEnItems In Items.EmptyIfNull
            If TypeOf cmlEnItems Is CmlComponent Then
                ' es un componente
                Yield DirectCast(cmlEnItems, CmlComponent)
            Else
                ' es un grupo de componentes recursivamente
                For Each component In cmlEnItems.Cast(Of CmlComponentGroup).AllComponents
                    Yield component
                Next
            End If
        Next


    End Function
End Class
