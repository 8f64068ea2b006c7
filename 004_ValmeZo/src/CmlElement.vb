Imports System.Runtime.CompilerServices
Imports System.Xml.Linq

''' <summary>
''' An element of a Sydadex XML page: its name, its attributes as Sydadex SQL expressions and the
''' elements it holds.
''' </summary>
Public Interface ICmlElement
    Property Name As String
    Property Attributes As StringDictionary(Of IExpression)
    ReadOnly Property Items As IEnumerable(Of ICmlElement)
    Sub AddItem(item As ICmlElement)
End Interface

Public Class CmlElement
    Implements ICmlElement, IContainer(Of ICmlElement)

    Private ReadOnly _Items As New List(Of ICmlElement)

    Public Property Name As String Implements ICmlElement.Name
    Public Property Attributes As StringDictionary(Of IExpression) Implements ICmlElement.Attributes
    Public Property Parent As ICmlElement

    Public Property Items As IEnumerable(Of ICmlElement) Implements IContainer(Of ICmlElement).Items
        Get
            Return _Items
        End Get
        Set(value As IEnumerable(Of ICmlElement))
            _Items.Clear()
            value.EmptyIfNull.ToList.ForEach(AddressOf AddItem)
        End Set
    End Property

    Private ReadOnly Property ICmlElement_Items As IEnumerable(Of ICmlElement) Implements ICmlElement.Items
        Get
            Return _Items
        End Get
    End Property

    Private ReadOnly Property IContainer_Parent As ICmlElement Implements IContainer(Of ICmlElement).Parent
        Get
            Return Parent
        End Get
    End Property

    Public Sub AddItem(item As ICmlElement) Implements ICmlElement.AddItem
        _Items.Add(item)
        Dim element = TryCast(item, CmlElement)
        If element IsNot Nothing Then element.Parent = Me
    End Sub

    ''' <summary>
    ''' A new element for a component definition, its attributes ready to be added.
    ''' </summary>
    Public Shared Function NewTableColumn() As CmlElement
        Return New CmlElement With {.Attributes = New StringDictionary(Of IExpression)}
    End Function

    ''' <summary>
    ''' The element of an XML element: its attributes read as Sydadex SQL, its child elements as
    ''' items, and the text it holds, when it has no Text attribute, as its Text.
    ''' </summary>
    Public Shared Function FromXml(xml As XElement) As CmlElement
        Dim element As New CmlElement With {.Name = xml.Name.LocalName, .Attributes = New StringDictionary(Of IExpression)}
        For Each attribute In xml.Attributes
            element.Attributes(attribute.Name.LocalName) = attribute.Value.ToExpression
        Next
        Dim text = String.Concat(xml.Nodes.OfType(Of XText).Select(Function(t) t.Value)).Trim
        If text.Length > 0 AndAlso Not element.Attributes.ContainsKey("Text") Then
            element.Attributes("Text") = Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(text).ToExpression
        End If
        For Each child In xml.Elements
            element.AddItem(FromXml(child))
        Next
        Return element
    End Function
End Class

Public Module ExtensionesDeICmlElement
    <Extension>
    Public Function ToSydadexXml(text As String) As ICmlElement
        Return CmlElement.FromXml(XElement.Parse(text))
    End Function

    <Extension>
    Public Function HasAttribute(element As ICmlElement, name As String) As Boolean
        Return element.Attributes IsNot Nothing AndAlso element.Attributes.ContainsKey(name)
    End Function

    <Extension>
    Public Function GetAttribute(element As ICmlElement, name As String) As IExpression
        Return If(element.HasAttribute(name), element.Attributes(name), Nothing)
    End Function

    ''' <summary>
    ''' The value of the Name attribute, as text.
    ''' </summary>
    <Extension>
    Public Function NameAttribute(element As ICmlElement) As String
        Return element.GetAttribute("Name")?.ConstantValue?.ToString
    End Function

    ''' <summary>
    ''' The attributes the other element does not have.
    ''' </summary>
    <Extension>
    Public Function AttributesNotIn(element As ICmlElement, other As ICmlElement) As IEnumerable(Of KeyValuePair(Of String, IExpression))
        Return element.Attributes.EmptyIfNull.Where(Function(a) Not other.HasAttribute(a.Key)).ToList
    End Function

    <Extension>
    Public Function [Is](element As ICmlElement, name As String) As Boolean
        Return String.Equals(element.Name, name, StringComparison.OrdinalIgnoreCase)
    End Function

    <Extension>
    Public Function [Is](element As ICmlElement, names As String()) As Boolean
        Return names.Any(Function(n) element.Is(n))
    End Function

    ''' <summary>
    ''' Every element below this one, depth first.
    ''' </summary>
    <Extension>
    Public Function AllItems(element As ICmlElement) As IEnumerable(Of ICmlElement)
        Return element.Items.EmptyIfNull.SelectMany(Function(i) {i}.Concat(i.AllItems)).ToList
    End Function

    ''' <summary>
    ''' An object of type T whose properties are the element's attributes of the same names, read
    ''' relative to the base folder.
    ''' </summary>
    <Extension>
    Public Function CreateInstance(Of T)(element As ICmlElement, basePath As GenericPathString) As T
        Dim result As Object = GetType(T).Create
        For Each attribute In element.Attributes.EmptyIfNull
            Dim prop = result.GetType.GetPropertyByName(attribute.Key)
            If prop Is Nothing OrElse prop.SetMethod Is Nothing Then Continue For
            prop.SetValue(result, prop.PropertyType.CreateFrom(attribute.Value, basePath))
        Next
        Return CType(result, T)
    End Function
End Module
