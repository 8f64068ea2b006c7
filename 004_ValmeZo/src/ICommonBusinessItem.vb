Imports Sydadex.Sql

''' <summary>
''' Joins IBusinessItem, IAuthorizable and IDocumentableTreeItemContainer, and adds an item's
''' display, list, geography, hyperlink, format and translation settings.
''' </summary>
Public Interface ICommonBusinessItem
    Inherits IBusinessItem
    Inherits IAuthorizable
    Inherits IDocumentableTreeItemContainer
    ''' <summary>
    ''' Shadows hides any Guid member inherited from a base interface, so callers through this
    ''' interface get this settable String.
    ''' </summary>
    Shadows Property Guid As String
    Property ConditionalFormatting As String
    Property BackgroundColor As NamedColor
    ''' <summary>
    ''' LovOrderBy, LovPredicate and LovOrderMode together give an ordering expression, a filtering
    ''' expression and the OrderMode.
    ''' </summary>
    Property LovOrderBy As IExpression
    Property LovPredicate As IExpression
    Property LovOrderMode As OrderMode
    ''' <summary>
    ''' The geography fields are expressions, read alongside IsGeographyDimension, GeographyType,
    ''' MapPath and MapAttribute.
    ''' </summary>
    Property GeographyLatitudeField As IExpression
    Property GeographyLongitudeField As IExpression
    Property GeographyIdFieldLinkToMapAttribute As IExpression
    Property Hyperlink As IExpression
    Property HyperlinkMode As HyperlinkMode
    Property Format As IFormat
    Property Definition As IExpression
    Property Catalog As ICatalog
    Property IsGeographyDimension As Boolean
    Property GeographyType As GeographyType
    Property MapPath As String
    Property MapAttribute As String
    Property AggregationFunction As AggregationTypes
    Property DataType As Type
    Property OpenModalWindowOnCellDoubleClick As Boolean
    Property Translations As List(Of ITranslation)
    Property Description As String
    Property ObjectNature As ObjectNature
    ''' <summary>
    ''' Nullable, so an unset value stays distinct from True and False.
    ''' </summary>
    Property LovEnabled As Boolean?
    Property FontProperties As IFontProperties
End Interface
