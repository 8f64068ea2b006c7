Imports System.Runtime.CompilerServices
Imports System.Xml.Linq

''' <summary>
''' Turns one element of a Sydadex XML page into the XML nodes of the response. Each subclass
''' handles the elements named in its Description attribute.
''' </summary>
Public MustInherit Class CmlConverter
    Public ReadOnly Property Element As ICmlElement

    ''' <summary>
    ''' The converter of the element that holds this one.
    ''' </summary>
    Public Property ParentConverter As CmlConverter

    Protected Sub New(element As ICmlElement)
        Me.Element = element
    End Sub

    Public MustOverride Function Evaluate(engine As EngineContext) As IEnumerable(Of XNode)

    Public ReadOnly Property Items As IEnumerable(Of ICmlElement)
        Get
            Return Element.Items.EmptyIfNull
        End Get
    End Property

    ''' <summary>
    ''' The nodes of the given elements, in document order, each converted with this one as parent.
    ''' </summary>
    Public Function Evaluate(items As IEnumerable(Of ICmlElement), engine As EngineContext) As IEnumerable(Of XNode)
        Dim result As New List(Of XNode)
        For Each item In items.EmptyIfNull
            Dim converter = item.GetCmlConverter(engine)
            converter.ParentConverter = Me
            result.AddRange(converter.Evaluate(engine))
        Next
        Return result
    End Function

    ''' <summary>
    ''' Writes the value of the expression, evaluated in the engine, as an attribute of the node.
    ''' </summary>
    Protected Shared Sub AddAttribute(node As XElement, name As String, value As IExpression, engine As EngineContext)
        node.SetAttributeValue(name, value.Evaluate(engine))
    End Sub
End Class

''' <summary>
''' An element that no converter names, such as an HTML tag: the same element, with its attributes
''' evaluated, its Text as its text and the nodes of the elements it holds.
''' </summary>
Public Class CmlMarkupConverter
    Inherits CmlConverter

    Public Sub New(element As ICmlElement)
        MyBase.New(element)
    End Sub

    Public Overrides Function Evaluate(engine As EngineContext) As IEnumerable(Of XNode)
        Dim node As New XElement(Element.Name)
        For Each attribute In Element.Attributes.EmptyIfNull
            If attribute.Key = CommonAttributeNames.Text.ToString Then node.Add(attribute.Value.Evaluate(engine)) Else AddAttribute(node, attribute.Key, attribute.Value, engine)
        Next
        node.Add(Evaluate(Items, engine))
        Return {node}
    End Function
End Class

Public Module ExtensionesDeCmlElement
    ''' <summary>
    ''' A component the engine knows by the element's name is referenced; any other element goes to
    ''' the converter whose Description is its name, or else stays as markup.
    ''' </summary>
    <Extension>
    Public Function GetCmlConverter(element As ICmlElement, engine As EngineContext) As CmlConverter
        Dim component = engine.CurrentComponents?.GetIfExists(element.Name)
        If component IsNot Nothing Then Return New CmlComponentReferenceConverter(element, component)
        Dim converterType = GetType(CmlConverter).Assembly.GetTypes.
            Where(Function(t) t.IsSubclassOf(GetType(CmlConverter)) AndAlso Not t.IsAbstract).
            FirstOrDefault(Function(t) t.GetCustomAttributes(GetType(DescriptionAttribute), False).Cast(Of DescriptionAttribute).Any(Function(d) d.Description.EsEquivalente(element.Name)))
        If converterType Is Nothing Then Return New CmlMarkupConverter(element)
        Return DirectCast(Activator.CreateInstance(converterType, element), CmlConverter)
    End Function

    ''' <summary>
    ''' The nodes the element gives in the engine.
    ''' </summary>
    <Extension>
    Public Function EvaluateNode(element As ICmlElement, engine As EngineContext) As IEnumerable(Of XNode)
        Return element.GetCmlConverter(engine).Evaluate(engine)
    End Function
End Module
