Imports Sydadex.Sql

' Error de Stylecop con esto: XML Comment for field 'X' is not allowed on private, internal, partial or testable types
#Disable Warning SA1629 ' Documentation text must end with a period

''' <summary>
''' Interfaz de propiedades de fuente para consulta analítica vista como nota
''' </summary>
<SDL("FONT PROPERTIES", SerializationModes.Default Or SerializationModes.Database)>
<DontSerializeEmpty>
<DontSerializeDefaultValue>
Public Interface IFontProperties
    ''' <summary>
    ''' Booleans start False, so every flag here is off until set.
    ''' </summary>
    Property AllCapitals As Boolean
    Property IsBold As Boolean
    Property IsItalic As Boolean

    Property ForegroundColor As NamedColor

    Property FontName As String
    ''' <summary>
    ''' Tamaño de fuente en puntos
    ''' </summary>
    Property FontSize As Double?

    ''' <summary>
    ''' Declared default None sits alongside DontSerializeDefaultValue on the interface.
    ''' </summary>
    <DefaultValue(UnderlineTypes.None)>
    Property UnderlineType As UnderlineTypes

    Property UnderlineColor As NamedColor

    <DefaultValue(StrikeoutTypes.None)>
    Property StrikeoutType As StrikeoutTypes

    ''' <summary>
    ''' Separate flags; this contract allows both to be True at once.
    ''' </summary>
    Property Subscript As Boolean
    Property Superscript As Boolean
    Function IsEmpty() As Boolean
End Interface
#Enable Warning SA1629 ' Documentation text must end with a period
