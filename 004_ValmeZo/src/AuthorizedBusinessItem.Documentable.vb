' Builds a standalone copy of a business item for serialization, taking its values from any
' ICommonBusinessItem together with the user it was prepared for. The copying constructor takes
' each described property from the source and clears the authorizations. It rebuilds the child
' items through AuthorizedBusinessItems with the same user. The parameterless constructor gives an
' empty item whose properties are filled in later, as when a catalog's file is read into it. The
' class serializes at the lowest priority, and its catalog link is left out of serialized output.
Imports Sydadex.Sql

''' <summary>
''' Authorized business item. Way to serializae clases implementing ICommonBusinessItem
''' </summary> 
<SerializationPriority(SerializationPriorities.Lowest)>
Public Class AuthorizedBusinessItem
    Implements ICommonBusinessItem

    ''' <summary>
    ''' An empty item, as a catalog's file is read into.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Constructor 
    ''' </summary>
    Public Sub New(obj As ICommonBusinessItem, user As AuthenticatedUser)
        ' The copy is made at construction only, so later changes to the source item do not reach
        ' this object, except through objects both still refer to.
        Guid = obj.Guid
        Name = obj.Name
        ' The null-conditional call leaves Translations as Nothing when the source has no
        ' translation list, instead of failing on it.
        Translations = obj.Translations?.SydadexClone()
        UrlDocumentation = obj.UrlDocumentation
        Description = obj.Description
        ObjectNature = obj.ObjectNature
        LovEnabled = obj.LovEnabled
        ' Whatever the source carries, the copy starts with no authorizations.
        Authorizations = Nothing
        Catalog = obj.Catalog
        Format = obj.Format
        ' Expression, format, font and catalog values are interface references and are assigned as
        ' they are, so the copy and the source point to the same objects.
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
        ' EmptyIfNull turns a missing child list into an empty sequence, so a leaf item yields a
        ' result instead of calling the extension on Nothing. The same user is handed on for the
        ' children.
        Items = obj.Items.EmptyIfNull().AuthorizedBusinessItems(user)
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
    ''' <summary>
    ''' NoSerialize keeps the catalog out of serialized output, so an item read back through the
    ''' parameterless constructor has Catalog as Nothing until it is set again.
    ''' </summary>
    <NoSerialize> Public Property Catalog As ICatalog Implements ICommonBusinessItem.Catalog
    Public Property IsGeographyDimension As Boolean Implements ICommonBusinessItem.IsGeographyDimension
    Public Property GeographyType As GeographyType Implements ICommonBusinessItem.GeographyType
    Public Property MapPath As String Implements ICommonBusinessItem.MapPath
    Public Property MapAttribute As String Implements ICommonBusinessItem.MapAttribute
    ''' <summary>
    ''' One property backs the Guid of three interfaces, so the item reports the same identifier
    ''' whichever interface it is reached through.
    ''' </summary>
    Public Property Guid As String Implements ICommonBusinessItem.Guid, IBusinessItem.Guid, IDocumentableTreeItem.Guid
    ''' <summary>
    ''' This implements IAuthorizable, which the copying constructor clears.
    ''' </summary>
    Public Property Authorizations As IEnumerable(Of IAuthorization) Implements IAuthorizable.Authorizations
    Public Property Items As IEnumerable(Of IBusinessItem) Implements ICommonBusinessItem.Items
    Public Property AggregationFunction As AggregationTypes Implements ICommonBusinessItem.AggregationFunction
    Public Property DataType As Type Implements ICommonBusinessItem.DataType
    Public Property OpenModalWindowOnCellDoubleClick As Boolean Implements ICommonBusinessItem.OpenModalWindowOnCellDoubleClick
    Public Property Translations As List(Of ITranslation) Implements ICommonBusinessItem.Translations
    Public Property Description As String Implements ICommonBusinessItem.Description
    Public Property ObjectNature As ObjectNature Implements ICommonBusinessItem.ObjectNature
    ''' <summary>
    ''' The value is nullable, so the copy can keep "not set" apart from an explicit True or False.
    ''' </summary>
    Public Property LovEnabled As Boolean? Implements ICommonBusinessItem.LovEnabled
    Public Property FontProperties As IFontProperties Implements ICommonBusinessItem.FontProperties
    Public Property UrlDocumentation As String Implements IDocumentableTreeItem.UrlDocumentation

    Public Sub WriteDocumentation(text As String) Implements IDocumentableTreeItem.WriteDocumentation
        Throw New NotImplementedException()
    End Sub

    Public Function ReadDocumentation() As String Implements IDocumentableTreeItem.ReadDocumentation
        Throw New NotImplementedException()
    End Function

    Public Function IsDocumented() As Boolean Implements IDocumentableTreeItem.IsDocumented
        Throw New NotImplementedException()
    End Function

    Public Function DocumentationItems() As IEnumerable(Of IDocumentableTreeItem) Implements IDocumentableTreeItemContainer.DocumentationItems
        Throw New NotImplementedException()
    End Function

    Public Function DocumentationParent() As IDocumentableTreeItemContainer Implements IDocumentableTreeItem.DocumentationParent
        Throw New NotImplementedException()
    End Function

End Class
