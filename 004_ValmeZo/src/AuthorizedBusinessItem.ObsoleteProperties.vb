' Builds a per-user copy of a business item: the constructor takes any ICommonBusinessItem and
' assigns its properties one by one onto the new instance. Authorizations are not carried over but
' set to Nothing. The child Items are passed through AuthorizedBusinessItems with the same user,
' so nested items are produced in that user's context too. The two obsolete flag properties are
' private and are not read from the source, so they stay False. Most other values are assigned
' directly, which for reference types means the copy and the source share the same objects.
Imports Sydadex.Sql

<SerializationPriority(SerializationPriorities.Highest)>
Public Class AuthorizedBusinessItem
    Implements ICommonBusinessItem

    Property ConditionalFormatting As String Implements ICommonBusinessItem.ConditionalFormatting

    Property BackgroundColor As NamedColor Implements ICommonBusinessItem.BackgroundColor

    Property LovOrderBy As IExpression Implements ICommonBusinessItem.LovOrderBy
    Property LovPredicate As IExpression Implements ICommonBusinessItem.LovPredicate
    Property LovOrderMode As OrderMode Implements ICommonBusinessItem.LovOrderMode
    Property GeographyLatitudeField As IExpression Implements ICommonBusinessItem.GeographyLatitudeField
    Property GeographyLongitudeField As IExpression Implements ICommonBusinessItem.GeographyLongitudeField

    Property GeographyIdFieldLinkToMapAttribute As IExpression Implements ICommonBusinessItem.GeographyIdFieldLinkToMapAttribute
    Property Hyperlink As IExpression Implements ICommonBusinessItem.Hyperlink

    Property HyperlinkMode As HyperlinkMode Implements ICommonBusinessItem.HyperlinkMode
    Property Name As String Implements ICommonBusinessItem.Name

    Property Format As IFormat Implements ICommonBusinessItem.Format
    Property Definition As IExpression Implements ICommonBusinessItem.Definition

    Property ObjectNature As ObjectNature Implements ICommonBusinessItem.ObjectNature

    Property Catalog As ICatalog Implements ICommonBusinessItem.Catalog

    Property IsGeographyDimension As Boolean Implements ICommonBusinessItem.IsGeographyDimension
    Property GeographyType As GeographyType Implements ICommonBusinessItem.GeographyType
    Property MapPath As String Implements ICommonBusinessItem.MapPath
    Property MapAttribute As String Implements ICommonBusinessItem.MapAttribute
    Property Guid As String Implements ICommonBusinessItem.Guid
    Property Authorizations As IEnumerable(Of IAuthorization) Implements ICommonBusinessItem.Authorizations
    Property Items As IEnumerable(Of IBusinessItem) Implements ICommonBusinessItem.Items
    Property AggregationFunction As AggregationTypes Implements ICommonBusinessItem.AggregationFunction
    Property DataType As Type Implements ICommonBusinessItem.DataType
    Property OpenModalWindowOnCellDoubleClick As Boolean Implements ICommonBusinessItem.OpenModalWindowOnCellDoubleClick
    Property Translations As List(Of ITranslation) Implements ICommonBusinessItem.Translations
    Property Description As String Implements ICommonBusinessItem.Description
    Property LovEnabled As Boolean? Implements ICommonBusinessItem.LovEnabled
    Property FontProperties As IFontProperties Implements ICommonBusinessItem.FontProperties
    Property UrlDocumentation As String Implements ICommonBusinessItem.UrlDocumentation

    ''' <summary>
    ''' Private, so these members are reachable only through the ICommonBusinessItem interface;
    ''' nothing in the constructor assigns them.
    ''' </summary>
    Private Property ObsoleteIsHyperlink As Boolean Implements ICommonBusinessItem.ObsoleteIsHyperlink
    Private Property ObsoleteIsImage As Boolean Implements ICommonBusinessItem.ObsoleteIsImage


    Public Sub New(obj As ICommonBusinessItem, user As AuthenticatedUser)
        Guid = obj.Guid
        Name = obj.Name
        ' The ?. operator keeps Translations as Nothing when the source has none, instead of
        ' calling SydadexClone on a missing list; otherwise the value comes from SydadexClone
        ' rather than from the source list itself.
        Translations = obj.Translations?.SydadexClone
        UrlDocumentation = obj.UrlDocumentation
        Description = obj.Description
        ObjectNature = obj.ObjectNature
        LovEnabled = obj.LovEnabled

        ' Authorization entries of the source are not copied; the user argument is used only for
        ' the Items call at the end.
        Authorizations = Nothing
        ' From here on, values are assigned as they are, so Format, Definition, Catalog and the
        ' other object or expression properties refer to the same instances as the source.
        Catalog = obj.Catalog
        Format = obj.Format
        ConditionalFormatting = obj.ConditionalFormatting
        BackgroundColor = obj.BackgroundColor
        FontProperties = obj.FontProperties
        Hyperlink = obj.Hyperlink
        HyperlinkMode = obj.HyperlinkMode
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
        ' EmptyIfNull lets a source whose Items is Nothing still go through
        ' AuthorizedBusinessItems with this user, so Items here always comes from that call and
        ' not from the source collection directly.
        Items = obj.Items.EmptyIfNull.AuthorizedBusinessItems(user)
    End Sub

End Class
