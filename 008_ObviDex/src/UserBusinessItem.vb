Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' A business item that the user adds to a dashboard: a calculated item over the catalog, or a
''' folder of them. ReportCatalog shows them after the catalog's own items.
''' </summary>
<SDL("USER BUSINESS ITEM")>
Public Class UserBusinessItem
    Implements IBusinessItem, ICommonBusinessItem

    ''' <summary>
    ''' Every new item gets its own identifier. The copying constructor chains here too, so a copy
    ''' never takes the source's Guid.
    ''' </summary>
    Public Sub New()
        Guid = Maths.CreateGuid(8)
    End Sub

    ''' <summary>
    ''' A new item that starts as a copy of a catalog item's definition.
    ''' </summary>
    Public Sub New(source As ICommonBusinessItem)
        ' Me.New runs first, so even a Nothing source yields an item that has a Guid and nothing
        ' else set.
        Me.New()
        If source Is Nothing Then Exit Sub
        ' Only the definition fields from here to Catalog are copied. Items, the list-of-values
        ' settings, geography, hyperlink, colour, conditional formatting, translations and
        ' authorizations keep their defaults.
        Name = source.Name
        Definition = source.Definition
        Format = source.Format
        AggregationFunction = source.AggregationFunction
        DataType = source.DataType
        ObjectNature = source.ObjectNature
        Description = source.Description
        FontProperties = source.FontProperties
        ' The copy starts over the source's catalog. SetCatalog or the Catalog property can move
        ' it to another one later.
        Catalog = source.Catalog
    End Sub

    <NoSerialize> Public Property Dashboard As Dashboard

    ''' <summary>
    ''' Does the same as assigning the Catalog property, for callers that hold an ICatalog.
    ''' </summary>
    Public Sub SetCatalog(catalog As ICatalog)
        Me.Catalog = catalog
    End Sub

    ''' <summary>
    ''' Neither constructor sets this, so a plain item starts with Items Nothing rather than an
    ''' empty list.
    ''' </summary>
    Public Property Items As IEnumerable(Of UserBusinessItem)

    Private Property IBusinessItem_Items As IEnumerable(Of IBusinessItem) Implements IBusinessItem.Items
        Get
            ' The getter returns the same sequence seen as IBusinessItem. This needs no
            ' conversion, because IEnumerable is covariant.
            Return Items
        End Get
        Set(value As IEnumerable(Of IBusinessItem))
            ' Every element must be a UserBusinessItem. Cast is lazy, so a foreign element raises
            ' InvalidCastException here when ToList enumerates it. A Nothing value stores Nothing.
            Items = value?.Cast(Of UserBusinessItem).ToList
        End Set
    End Property

    Public Property Name As String Implements IBusinessItem.Name
    ''' <summary>
    ''' A single value serves as the identity for three interfaces. Business item lookups and the
    ''' documentation tree therefore see the same Guid.
    ''' </summary>
    Public Property Guid As String Implements IBusinessItem.Guid, ICommonBusinessItem.Guid, IDocumentableTreeItem.Guid
    Public Property Definition As IExpression Implements ICommonBusinessItem.Definition
    Public Property Format As IFormat Implements ICommonBusinessItem.Format
    Public Property AggregationFunction As AggregationTypes Implements ICommonBusinessItem.AggregationFunction
    Public Property DataType As Type Implements ICommonBusinessItem.DataType
    Public Property ObjectNature As ObjectNature Implements ICommonBusinessItem.ObjectNature
    Public Property Description As String Implements ICommonBusinessItem.Description
    Public Property FontProperties As IFontProperties Implements ICommonBusinessItem.FontProperties
    <NoSerialize> Public Property Catalog As ICatalog Implements ICommonBusinessItem.Catalog
    Public Property ConditionalFormatting As String Implements ICommonBusinessItem.ConditionalFormatting
    Public Property BackgroundColor As NamedColor Implements ICommonBusinessItem.BackgroundColor
    Public Property LovOrderBy As IExpression Implements ICommonBusinessItem.LovOrderBy
    Public Property LovPredicate As IExpression Implements ICommonBusinessItem.LovPredicate
    Public Property LovOrderMode As OrderMode Implements ICommonBusinessItem.LovOrderMode
    ''' <summary>
    ''' Nullable, so an unset value stays distinct from an explicit False.
    ''' </summary>
    Public Property LovEnabled As Boolean? Implements ICommonBusinessItem.LovEnabled
    Public Property GeographyLatitudeField As IExpression Implements ICommonBusinessItem.GeographyLatitudeField
    Public Property GeographyLongitudeField As IExpression Implements ICommonBusinessItem.GeographyLongitudeField
    Public Property GeographyIdFieldLinkToMapAttribute As IExpression Implements ICommonBusinessItem.GeographyIdFieldLinkToMapAttribute
    Public Property Hyperlink As IExpression Implements ICommonBusinessItem.Hyperlink
    Public Property HyperlinkMode As HyperlinkMode Implements ICommonBusinessItem.HyperlinkMode
    Public Property IsGeographyDimension As Boolean Implements ICommonBusinessItem.IsGeographyDimension
    Public Property GeographyType As GeographyType Implements ICommonBusinessItem.GeographyType
    Public Property MapPath As String Implements ICommonBusinessItem.MapPath
    Public Property MapAttribute As String Implements ICommonBusinessItem.MapAttribute
    Public Property OpenModalWindowOnCellDoubleClick As Boolean Implements ICommonBusinessItem.OpenModalWindowOnCellDoubleClick
    Public Property Translations As List(Of ITranslation) Implements ICommonBusinessItem.Translations
    Public Property Authorizations As IEnumerable(Of IAuthorization) Implements IAuthorizable.Authorizations
    Public Property UrlDocumentation As String Implements IDocumentableTreeItem.UrlDocumentation

    ''' <summary>
    ''' The documentation text is kept in Description, so reading, writing and testing documentation
    ''' all act on the same field the copying constructor fills. Unlike a report folder, children
    ''' are not consulted.
    ''' </summary>
    Public Function IsDocumented() As Boolean Implements IDocumentable.IsDocumented
        Return Description.IsNotNullOrEmpty
    End Function

    Public Function ReadDocumentation() As String Implements IDocumentable.ReadDocumentation
        Return Description
    End Function

    Public Sub WriteDocumentation(text As String) Implements IDocumentable.WriteDocumentation
        Description = text
    End Sub

    Public Function DocumentationParent() As IDocumentableTreeItemContainer Implements IDocumentableTreeItem.DocumentationParent
        ' These items report no documentation parent.
        Return Nothing
    End Function

    Public Function DocumentationItems() As IEnumerable(Of IDocumentableTreeItem) Implements IDocumentableTreeItemContainer.DocumentationItems
        ' A leaf item reaches here with Items Nothing, because no constructor sets it. The value
        ' goes through EmptyIfNull rather than being returned as is.
        Return Items.EmptyIfNull
    End Function

End Class
