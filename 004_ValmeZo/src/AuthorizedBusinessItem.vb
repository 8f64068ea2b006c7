' Builds a per-user copy of a business item. The constructor reads every ICommonBusinessItem
' property from the source and assigns it to the matching auto-property here. Only Translations
' goes through SydadexClone; every other value is assigned as it is. Two properties are handled
' differently: Authorizations is always left as Nothing, and the child Items are rebuilt by
' AuthorizedBusinessItems with the same user. The result still implements ICommonBusinessItem, so
' it can be passed anywhere the source interface is accepted.
Imports Sydadex.Sql
<SerializationPriority(SerializationPriorities.VerySmall)>
Partial Public Class AuthorizedBusinessItem
    Implements ICommonBusinessItem

    ''' <summary>
    ''' obj must not be Nothing, because each property is read from it without a check. user is used
    ''' only when the child items are rebuilt.
    ''' </summary>
    Public Sub New(obj As ICommonBusinessItem, user As AuthenticatedUser)
        Guid = obj.Guid
        Name = obj.Name
        ' With the null-conditional, a source whose Translations is Nothing leaves this item's
        ' Translations as Nothing instead of throwing.
        Translations = obj.Translations?.SydadexClone
        UrlDocumentation = obj.UrlDocumentation
        Description = obj.Description
        Me.ObjectNature = obj.ObjectNature
        ' LovEnabled is a Boolean?, so a source value of Nothing stays Nothing here rather than
        ' becoming False.
        LovEnabled = obj.LovEnabled
        ' The copy carries no authorization list, whatever the source had.
        Authorizations = Nothing
        Catalog = obj.Catalog
        Format = obj.Format
        ConditionalFormatting = obj.ConditionalFormatting
        BackgroundColor = obj.BackgroundColor
        Me.FontProperties = obj.FontProperties
        Hyperlink = obj.Hyperlink
        Me.HyperlinkMode = obj.HyperlinkMode
        GeographyType = obj.GeographyType
        IsGeographyDimension = obj.IsGeographyDimension
        GeographyLatitudeField = obj.GeographyLatitudeField
        GeographyLongitudeField = obj.GeographyLongitudeField
        GeographyIdFieldLinkToMapAttribute = obj.GeographyIdFieldLinkToMapAttribute
        MapPath = obj.MapPath
        MapAttribute = obj.MapAttribute
        LovOrderBy = obj.LovOrderBy
        LovOrderMode = obj.LovOrderMode
        LovPredicate = obj.LovPredicate
        Definition = obj.Definition
        AggregationFunction = obj.AggregationFunction
        DataType = obj.DataType
        OpenModalWindowOnCellDoubleClick = obj.OpenModalWindowOnCellDoubleClick
        ' EmptyIfNull turns a source with no Items into an empty sequence, and the same user is
        ' passed down to every child, at any depth the extension reaches.
        Items = obj.Items.EmptyIfNull.AuthorizedBusinessItems(user)
    End Sub

    Public Property ConditionalFormatting As String Implements ICommonBusinessItem.ConditionalFormatting
    Public Property BackgroundColor As NamedColor Implements ICommonBusinessItem.BackgroundColor
    Public Property LovOrderBy As IExpression Implements ICommonBusinessItem.LovOrderBy
    Public Property LovPredicate As IExpression Implements ICommonBusinessItem.LovPredicate
    Public Property LovOrderMode As OrderMode Implements ICommonBusinessItem.LovOrderMode
    Public Property GeographyLatitudeField As IExpression Implements ICommonBusinessItem.GeographyLatitudeField
    Public Property GeographyLongitudeField As IExpression Implements ICommonBusinessItem.GeographyLongitudeField
    Public Property GeographyIdFieldLinkToMapAttribute As IExpression Implements ICommonBusinessItem.GeographyIdFieldLinkToMapAttribute
    Public Property Hyperlink As IExpression Implements ICommonBusinessItem.Hyperlink
    Public Property HyperlinkMode As HyperlinkMode Implements ICommonBusinessItem.HyperlinkMode
    Public Property Name As String Implements ICommonBusinessItem.Name
    Public Property Format As IFormat Implements ICommonBusinessItem.Format
    Public Property Definition As IExpression Implements ICommonBusinessItem.Definition
    Public Property Catalog As ICatalog Implements ICommonBusinessItem.Catalog
    Public Property IsGeographyDimension As Boolean Implements ICommonBusinessItem.IsGeographyDimension
    Public Property GeographyType As GeographyType Implements ICommonBusinessItem.GeographyType
    Public Property MapPath As String Implements ICommonBusinessItem.MapPath
    Public Property MapAttribute As String Implements ICommonBusinessItem.MapAttribute
    Public Property Guid As String Implements ICommonBusinessItem.Guid
    Public Property Authorizations As IEnumerable(Of IAuthorization) Implements ICommonBusinessItem.Authorizations
    Public Property Items As IEnumerable(Of IBusinessItem) Implements ICommonBusinessItem.Items
    Public Property AggregationFunction As AggregationTypes Implements ICommonBusinessItem.AggregationFunction
    Public Property DataType As Type Implements ICommonBusinessItem.DataType
    Public Property OpenModalWindowOnCellDoubleClick As Boolean Implements ICommonBusinessItem.OpenModalWindowOnCellDoubleClick
    Public Property Translations As List(Of ITranslation) Implements ICommonBusinessItem.Translations
    Public Property Description As String Implements ICommonBusinessItem.Description
    Public Property ObjectNature As ObjectNature Implements ICommonBusinessItem.ObjectNature
    Public Property LovEnabled As Boolean? Implements ICommonBusinessItem.LovEnabled
    Public Property FontProperties As IFontProperties Implements ICommonBusinessItem.FontProperties
    Public Property UrlDocumentation As String Implements ICommonBusinessItem.UrlDocumentation
End Class
