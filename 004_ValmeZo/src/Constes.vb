' Declares enumerations used across the program: proxy choice, parameter data types, image keys in
' three sizes, UI languages, object natures, filter and output modes, and local SQL Server
' instance names. Many members carry a Description attribute that holds either a resource type
' plus a key, or literal text, so a member's label need not match its name. Languages and
' ObjectNature members also carry Image attributes that name Images16 and Images32 members, so
' renaming or removing one of those image members breaks these references at compile time. Members
' without explicit values are numbered from zero in declaration order.
Imports Sydadex.Sql

Public Enum ProxyTypes
    <Description(GetType(Language.Literals), "AutomaticDetection")>
    Auto

    <Description(GetType(Language.Literals), "WithoutProxy")>
    None

    <Description(GetType(Language.Literals), "WithProxy")>
    Proxy
End Enum

''' <summary>
''' Brackets let String, Date and Boolean reuse keyword names; Expression is labelled with the
''' Formula key rather than one matching its name.
''' </summary>
Public Enum ParametersDataType
    <Description(GetType(Language.Literals), "Numerical")>
    [Numeric]

    <Description(GetType(Language.Literals), "_String")>
    [String]
    <Description(GetType(Language.Literals), "_Date")>
    [Date]
    <Description(GetType(Language.Literals), "_Boolean")>
    [Boolean]
    <Description(GetType(Language.Literals), "Formula")>
    Expression

    <Description(GetType(Language.Literals), "BusinessItem")>
    BusinessItem
End Enum

''' <summary>
''' Shares member names with Images16 but is numbered on its own: Images24.Check is 1 while
''' Images16.Check is 40, so the same name does not mean the same value.
''' </summary>
Public Enum Images24
    Clock

    Check
    Loading
    RedLoading
    Delete
End Enum

''' <summary>
''' Values follow declaration order, so inserting a member mid-list renumbers every later one; as
''' declared, Pieces is 44.
''' </summary>
Public Enum Images16
    Folder
    FolderAdd
    FolderInfo
    FolderWarning
    FolderNew
    FolderForbidden

    Catalog
    DimensionDate
    DimensionNumber
    DimensionInfo

    BallBlueOpacity
    SquareYellow

    Link
    Forbidden

    Server
    ServerUnknown
    AmazonS3
    GitHub
    Gear
    Branch

    Package

    Document
    DocumentChart
    Flash

    Database
    DatabaseView
    TableSql
    TableSqlSelected

    Calculator

    FlagSpain
    FlagCatalonia
    FlagBasque
    FlagArab
    FlagItaly
    FlagFrance
    FlagPortugal
    FlagEngland
    FlagGermany
    FlagNorway
    FlagRussia

    Check
    Loading
    RedLoading
    Delete
    Pieces
End Enum

''' <summary>
''' FlagGeneric has no Images16 counterpart, and the Image attribute on SystemLanguage names only
''' this 32-pixel member.
''' </summary>
Public Enum Images32
    Folder

    Server
    ServerUnknown
    AmazonS3
    GitHub

    Worker
    DocumentChart

    FlagGeneric
    FlagSpain
    FlagCatalonia
    FlagBasque
    FlagArab
    FlagItaly
    FlagFrance
    FlagPortugal
    FlagEngland
    FlagGermany
    FlagNorway
    FlagRussia
End Enum

Public Enum InternalAttributeNames
    ComponentName

    ''' <summary>
    ''' Holds literal text rather than a resource key, and ComponentName has no description at all.
    ''' </summary>
    <Description("knockoutjs")>
    KnockoutJS
End Enum

''' <summary>
''' Every member except SystemLanguage puts a two-letter code before its resource key;
''' UITranslationAvailable marks the first seven members, SystemLanguage through French, and is
''' absent from Basque, Arab, Italian, Norse and Russian.
''' </summary>
Public Enum Languages
    <Description(GetType(Language.Literals), "SystemLanguage")>
    <Image(Images32.FlagGeneric)>
    <UITranslationAvailable>
    SystemLanguage

    <Description("es", GetType(Language.Literals), "Spanish")>
    <Image(Images16.FlagSpain, Images32.FlagSpain)>
    <UITranslationAvailable>
    Spanish

    <Description("en", GetType(Language.Literals), "English")>
    <Image(Images16.FlagEngland, Images32.FlagEngland)>
    <UITranslationAvailable>
    English

    <Description("ca", GetType(Language.Literals), "Catalan")>
    <Image(Images16.FlagCatalonia, Images32.FlagCatalonia)>
    <UITranslationAvailable>
    Catalan

    <Description("pt", GetType(Language.Literals), "Portuguese")>
    <Image(Images16.FlagPortugal, Images32.FlagPortugal)>
    <UITranslationAvailable>
    Portuguese

    <Description("de", GetType(Language.Literals), "German")>
    <Image(Images16.FlagGermany, Images32.FlagGermany)>
    <UITranslationAvailable>
    German

    <Description("fr", GetType(Language.Literals), "French")>
    <Image(Images16.FlagFrance, Images32.FlagFrance)>
    <UITranslationAvailable>
    French

    <Description("eu", GetType(Language.Literals), "Basque")>
    <Image(Images16.FlagBasque, Images32.FlagBasque)>
    Basque

    <Description("ar", GetType(Language.Literals), "Arab")>
    <Image(Images16.FlagArab, Images32.FlagArab)>
    Arab

    <Description("it", GetType(Language.Literals), "Italian")>
    <Image(Images16.FlagItaly, Images32.FlagItaly)>
    Italian

    <Description("no", GetType(Language.Literals), "Norse")>
    <Image(Images16.FlagNorway, Images32.FlagNorway)>
    Norse

    <Description("ru", GetType(Language.Literals), "Russian")>
    <Image(Images16.FlagRussia, Images32.FlagRussia)>
    Russian
End Enum

''' <summary>
''' Only Default has no Image; InfoFolder and InfoItem share the Information key and ObsoleteFolder
''' and ObsoleteItem share Obsolete, so their labels match and only their images differ.
''' </summary>
Public Enum ObjectNature
    <Description(GetType(Language.Literals), "_Default")>
    [Default]

    <Description(GetType(Language.Literals), "Multivalue")>
    <Image(Images16.FolderAdd)>
    MultiValuefolder

    <Description(GetType(Language.Literals), "Information")>
    <Image(Images16.FolderInfo)>
    InfoFolder

    <Description(GetType(Language.Literals), "Warning")>
    <Image(Images16.FolderWarning)>
    Warningfolder

    <Description(GetType(Language.Literals), "_New")>
    <Image(Images16.FolderNew)>
    NewFolder

    <Description(GetType(Language.Literals), "Obsolete")>
    <Image(Images16.FolderForbidden)>
    ObsoleteFolder

    <Description(GetType(Language.Literals), "_Date")>
    <Image(Images16.DimensionDate)>
    DateItem

    <Description(GetType(Language.Literals), "Numerical")>
    <Image(Images16.DimensionNumber)>
    NumericItem

    <Description(GetType(Language.Literals), "Information")>
    <Image(Images16.DimensionInfo)>
    InfoItem

    <Description(GetType(Language.Literals), "Secondary")>
    <Image(Images16.BallBlueOpacity)>
    SecondaryItem

    <Description(GetType(Language.Literals), "Hyperlink")>
    <Image(Images16.Link)>
    HiperlinkItem

    <Description(GetType(Language.Literals), "Obsolete")>
    <Image(Images16.Forbidden)>
    ObsoleteItem
End Enum

Public Enum SheetFilterMode
    ''' <summary>
    ''' Brackets let the member use the Global keyword as its name.
    ''' </summary>
    [Global]

    NotGlobal
End Enum


#If False Then ' Other version of OrderMode; IColumnOrder.vb holds the one built.
Public Enum OrderMode
    <Description(GetType(Language.Literals), "None")>
    None = 0

    <Description(GetType(Language.Literals), "Ascending")>
    Asc = 1

    <Description(GetType(Language.Literals), "Descending")>
    Desc = 2
End Enum
#End If

Public Enum OutputFormats
    None
    Json
    Xml
    Dataset
End Enum

Public Enum PanelFilterMode
    NextPanels

    AllPanels
    OwnerPanel
    SpecificPanels
End Enum

Public Enum SqlServerVersions
    ''' <summary>
    ''' Each Description holds a LocalDB instance name as literal text, and VB strings do not treat
    ''' the backslash as an escape; Other has no description.
    ''' </summary>
    <Description("(localdb)\v11.0")>
    [v11]
    <Description("(localdb)\v12.0")>
    [v12]
    <Description("(localdb)\MSSQLLocalDB")>
    MSSQLLocalDB
    Other
End Enum

Public Enum SqlTypes
    Query
    Nonquery
End Enum
